Imports System.Data.OleDb
Imports Microsoft.VisualBasic.Compatibility

Module Module1
    ''' <summary>
    ''' Mixed into calc_code as X * codeKey for each character position X, so changing it changes
    ''' every value calc_code returns for IDs longer than one character.
    ''' </summary>
    Public codeKey As Integer = 166
    Public Const swVersion As String = "5.1.1"
    Public Const product As String = "AutoFile"
    Public Const EDkey As String = "WAFL161"
    Public Const CreatorID As String = "WAFL"
    Public Const HelpFileName As String = "AutoFile Help.chm"
    Public Const DataFileName As String = "AutoFilePlus.mdb"
    Public Const OldCdbFile As String = "AutoFileMain.cdb"
    Public Const ini_filename As String = "autofileplus.ini"
    ''' <summary>
    ''' Table name that load_db_prefs passes to get_pref for every preference it reads.
    ''' </summary>
    Public Const prefs_table As String = "AutoFilePrefs"
    Public Const buylink As String = "http://www.vendor.example/autofile/"
    Public Const cd_bundle As String = "0"
    Public Const maxVehicle As Short = 200
    Public Const maxMaster1 As Short = 100
    Public Const maxMaster2 As Short = 20
    ''' <summary>
    ''' Kilometres per mile; format_distance multiplies by it and calc_econ multiplies or divides by
    ''' it to move between miles and km.
    ''' </summary>
    Public Const m2km As Double = 1.609344
    ''' <summary>
    ''' Litres per US gallon, used by format_volume and by calc_econ whenever a quantity has to be
    ''' turned into or out of litres.
    ''' </summary>
    Public Const usg2l As Double = 3.785411784
    ''' <summary>
    ''' UK gallons per US gallon, so multiplying a US-gallon quantity by it gives UK gallons, and
    ''' dividing a UK-gallon quantity by it gives US gallons.
    ''' </summary>
    Public Const usg2ukg As Double = 0.832674184629
    Public view_tag As String ' client or server
    Public currency_symbol As String ' currency symbol
    ''' <summary>
    ''' LoadFieldsArray fills each db* array. Row 0 repeats a field count as text in all three
    ''' columns. Each later row holds a display label in column 0, the database column name in
    ''' column 1, and a length as text in column 2. The first dimension bound fixes how many rows
    ''' each array can take.
    ''' </summary>
    Public dbVehicle(19, 2) As String ' vehicles translation
    Public dbFuel(21, 2) As String ' fuel translation
    Public dbTrip(17, 2) As String ' trip translation
    Public dbSTyp(14, 2) As String ' service type translation
    Public dbSDat(20, 2) As String ' service data translation
    Public dbSVeh(14, 2) As String ' service type per vehicle
    Public dbSRem(10, 2) As String ' service reminders
    Public dbMemo(8, 2) As String ' advanced notes
    Public dbOil(4, 2) As String
    Public dbFTyp(4, 2) As String
    Public dbVend(10, 2) As String ' vendor translation
    Public dbPmt(4, 2) As String ' payment translation
    Public dbCat(4, 2) As String ' category translation
    Public dbFor(10, 2) As String ' expense for translation
    Public dbDest(10, 2) As String ' trip destination translation
    Public dbWhy(4, 2) As String ' trip why translation
    Public no_list As Boolean ' do not list in reports if set to yes
    ''' <summary>
    ''' fmtDate and fmtDate4Y test this for "ddmmyy" and "yymmdd"; any other value, including an
    ''' unset one, gives month-first output.
    ''' </summary>
    Public date_format As String ' user pref date order
    Public date_sep As String ' user pref date separator
    Public backup_DBs As String ' user pref backup databases
    Public confirm_del As String ' user pref confirm deletes
    ''' <summary>
    ''' The code compares these three with fixed strings. Distance is checked for "km". Volume is
    ''' checked for "UK gal", "Liters" and "US gal". Economy is checked for "L/100km", "km/L",
    ''' "miles/US gal" and "miles/UK gal". A different spelling falls through to the default branch
    ''' of each test.
    ''' </summary>
    Public units_distance As String ' user pref distance units
    Public units_volume As String ' user pref volume units
    Public units_economy As String ' user pref economy units
    ''' <summary>
    ''' Short unit labels derived by load_db_prefs from the long unit preferences; they are not read
    ''' from the database themselves.
    ''' </summary>
    Public units_volume_short As String
    Public units_economy_short As String
    Public units_distance_short As String
    Public remind_time As String ' user pref days in advance
    Public remind_units As String ' user pref days in advance units
    Public remind_distance As String ' user pref miles in advance
    Public auto_add As String ' user pref addauto_add
    Public remind_time_on As String
    Public remind_dist_on As String
    Public last_vehicle As String
    Public last_odometer As Single
    Public old_last_vehicle As String
    Public global_print As String
    Public regName As String
    Public regCode As String
    Public currPW As String
    Public password As String
    Public backupPath As String
    Public activeDB As String
    Public makeDupe As Short
    Public varRecords As Short
    Public varFormat As Short
    Public varNewPage As Short
    Public Criteria As String
    Public lastMaster As Short
    Public reload_records As Short

    ''' <summary>
    ''' Refills both service combo boxes on MainForm from AutoFileSTyp. Only rows whose REC_STATUS
    ''' is not 2 are used, and the same value goes into both lists. Errors are caught and passed to
    ''' ShowError with the routine name.
    ''' </summary>
    Sub load_services()
        Try
            ' Clearing first lets this be called again after service types change without
            ' duplicating entries in either list.
            MainForm.cboService.Items.Clear()
            MainForm.cboServiceRem.Items.Clear()

            Dim cmd1 As New OleDbCommand
            cmd1.Connection = con
            ' The filter on REC_STATUS is the only thing deciding which service types appear. Any
            ' other status value, including 0 and 8, is listed.
            cmd1.CommandText = "SELECT * FROM AutoFileSTyp WHERE REC_STATUS <> 2"
            Dim rs As OleDbDataReader = cmd1.ExecuteReader
            If rs.HasRows = True Then
                While rs.Read()
                    ' The column is read by ordinal 3 from a SELECT *, so the result depends on
                    ' the physical column order of AutoFileSTyp. If it matches the INSERT order in
                    ' save_service_type (REC_ID, REC_STATUS, Key, Service), this is the Service
                    ' column.
                    MainForm.cboService.Items.Add(rs(3))
                    MainForm.cboServiceRem.Items.Add(rs(3))
                End While
            End If
            ' The reader must be closed before the shared connection can run another command.
            rs.Close()
        Catch ex As Exception
            ShowError(ex, "load_services")
        End Try
    End Sub

    ''' <summary>
    ''' Reads each preference with get_pref from prefs_table, calling it once to test and once to
    ''' assign. A value is copied into its global only when the stored value is not empty, so an
    ''' empty or absent preference leaves the global as it was before the call. The loaded values
    ''' then set MainForm's currency captions and the short unit labels. There is no error handler,
    ''' so an exception from get_pref or from the Substring call below reaches the caller.
    ''' </summary>
    Sub load_db_prefs()
        ' load prefs that are kept in the db

        ' early load old vars
        If get_pref(prefs_table, "remind_time") <> "" Then
            ' Pattern used for every preference below: an empty result leaves the existing value
            ' in place instead of blanking it.
            remind_time = get_pref(prefs_table, "remind_time")
        End If
        If get_pref(prefs_table, "remind_units") <> "" Then
            remind_units = get_pref(prefs_table, "remind_units")
        End If
        If get_pref(prefs_table, "remind_distance") <> "" Then
            remind_distance = get_pref(prefs_table, "remind_distance")
        End If
        If get_pref(prefs_table, "units_distance") <> "" Then
            units_distance = get_pref(prefs_table, "units_distance")
        End If
        If get_pref(prefs_table, "units_volume") <> "" Then
            units_volume = get_pref(prefs_table, "units_volume")
        End If
        If get_pref(prefs_table, "units_economy") <> "" Then
            units_economy = get_pref(prefs_table, "units_economy")
        End If

        ' early load new vars
        If get_pref(prefs_table, "auto_add") <> "" Then
            auto_add = get_pref(prefs_table, "auto_add")
        End If
        If get_pref(prefs_table, "remind_time_on") <> "" Then
            remind_time_on = get_pref(prefs_table, "remind_time_on")
        End If
        If get_pref(prefs_table, "remind_dist_on") <> "" Then
            remind_dist_on = get_pref(prefs_table, "remind_dist_on")
        End If
        If get_pref(prefs_table, "remind_time_on") <> "" Then
            remind_time_on = get_pref(prefs_table, "remind_time_on")
        End If
        If get_pref(prefs_table, "password") <> "" Then
            password = get_pref(prefs_table, "password")
        End If

        ' also load vars
        If get_pref(prefs_table, "currency_symbol") <> "" Then
            currency_symbol = get_pref(prefs_table, "currency_symbol")
        End If
        If get_pref(prefs_table, "date_format") <> "" Then
            date_format = get_pref(prefs_table, "date_format")
        End If
        If get_pref(prefs_table, "date_sep") <> "" Then
            date_sep = get_pref(prefs_table, "date_sep")
        End If
        If get_pref(prefs_table, "last_vehicle") <> "" Then
            last_vehicle = get_pref(prefs_table, "last_vehicle")
        End If
        If get_pref(prefs_table, "confirm_del") <> "" Then
            confirm_del = get_pref(prefs_table, "confirm_del")
        End If

        ' apply loaded values
        MainForm.lblServTotal.Text = "Total (" + currency_symbol + "):"
        ' Caption texts are built once here. If currency_symbol changes later, these labels stay
        ' as they were until this routine runs again.
        MainForm.lblServParts.Text = "Parts (" + currency_symbol + "):"
        MainForm.lblServLabor.Text = "Labor (" + currency_symbol + "):"
        MainForm.lblServTax.Text = "Tax (" + currency_symbol + "):"
        MainForm.lblFuelCost.Text = "Cost (" + currency_symbol + "):"

        ' read units from prefs
        If units_volume = "Liters" Then
            ' Only the exact string "Liters" gives "L". "US gal", "UK gal" and anything else show
            ' "gal", so the short label does not tell the two gallon kinds apart.
            units_volume_short = "L"
        Else
            units_volume_short = "gal"
        End If
        ' Takes the first two characters of the distance unit, so "km" stays "km" and "miles"
        ' becomes "mi". Substring throws if units_distance is Nothing or shorter than two
        ' characters, and that exception leaves this routine unhandled.
        units_distance_short = units_distance.Substring(0, 2)
        ' Three-way mapping: "km/L" is kept, "L/100km" becomes "L/hk", and every other value,
        ' including both miles-per-gallon choices, becomes "mpg".
        If units_economy = "km/L" Then
            units_economy_short = "km/L"
        ElseIf units_economy = "L/100km" Then
            units_economy_short = "L/hk"
        Else
            units_economy_short = "mpg"
        End If
    End Sub

    ''' <summary>
    ''' Subtracts the reading from 9999999.9 and pads it to seven digits and one decimal, so a
    ''' higher odometer gives a smaller string. For example, 12345.6 gives "9987654.3" and 100.0
    ''' gives "9999899.9". An ascending text sort of these values therefore lists the highest
    ''' reading first.
    ''' </summary>
    Function invOdo(ByRef odo As Single) As String
        ' inverts the odometer digits
        invOdo = VB6.Format(9999999.9 - odo, "0000000.0")
    End Function

    ''' <summary>
    ''' Treats the input as miles and converts it only when the distance unit is exactly "km". For
    ''' example, 100 becomes 160.9344. Every other unit value returns the input unchanged. The ByRef
    ''' argument is read but not changed.
    ''' </summary>
    Function format_distance(ByRef dist As Single) As Single
        ' returns distance formatted to user units
        If units_distance = "km" Then
            ' The result is Single, so the Double product is narrowed on return.
            format_distance = dist * m2km
        Else
            format_distance = dist
        End If
    End Function

    ''' <summary>
    ''' Treats the input as US gallons and converts it to the volume unit the user chose. For
    ''' example, 10 becomes about 8.327 for "UK gal" and 37.854 for "Liters". Any other unit,
    ''' including "US gal", returns the value unchanged.
    ''' </summary>
    Function format_volume(ByRef vol As Single) As Single
        ' returns volume formatted to user units
        If units_volume = "UK gal" Then
            ' Multiplying by usg2ukg turns US gallons into UK gallons. Dividing would go the other
            ' way.
            format_volume = vol * usg2ukg
        ElseIf units_volume = "Liters" Then
            format_volume = vol * usg2l
        Else
            format_volume = vol
        End If
    End Function

    ''' <summary>
    ''' Works out fuel economy from a quantity and a distance given in the user's current volume and
    ''' distance units. Both are first converted to the units the chosen economy needs, then divided
    ''' and formatted to one decimal place. qty and dist are ByRef and are reassigned during
    ''' conversion, so a caller that passes variables sees them converted afterwards. A zero or
    ''' negative input, or an unrecognised economy unit, returns "-".
    ''' </summary>
    Function calc_econ(ByRef qty As Double, ByRef dist As Double) As String
        ' returns economy
        If qty > 0 And dist > 0 Then
            ' Metric branch: both values are brought to litres and kilometres, from which L/100km
            ' and km/L are computed.
            If units_economy = "L/100km" Or units_economy = "km/L" Then
                ' UK gallons go to US gallons by dividing by usg2ukg, then to litres. For example,
                ' 1 UK gal is about 1.2009 US gal, or 4.546 L. A volume already in "Liters" is
                ' left as it is.
                If units_volume = "UK gal" Then
                    qty = (qty / usg2ukg) * usg2l
                ElseIf units_volume = "US gal" Then
                    qty = qty * usg2l
                End If
                ' Any distance unit other than "km" is taken to be miles.
                If units_distance <> "km" Then
                    dist = dist * m2km
                End If
                If units_economy = "L/100km" Then
                    ' Worked example: 10 US gal over 300 miles becomes 37.854 L over 482.8 km.
                    ' Then 37.854 / 4.828 is about 7.84, which prints as "7.8".
                    calc_econ = VB6.Format((qty / (dist / 100)), "0.0")
                Else
                    ' For km/L the same inputs give 482.8 / 37.854, which is about 12.75 and
                    ' prints as "12.8".
                    calc_econ = VB6.Format((dist / qty), "0.0")
                End If
            ElseIf units_economy = "miles/US gal" Then
                ' Distances in km are turned back into miles. Quantities are brought to US
                ' gallons, so 300 miles on 10 US gal gives "30.0".
                If units_distance = "km" Then dist = dist / m2km
                If units_volume = "UK gal" Then
                    qty = qty / usg2ukg
                ElseIf units_volume = "Liters" Then
                    qty = qty / usg2l
                End If
                calc_econ = VB6.Format((dist / qty), "0.0")
            ElseIf units_economy = "miles/UK gal" Then
                If units_distance = "km" Then dist = dist / m2km
                ' Quantities are brought to UK gallons. For example, 10 US gal becomes about 8.327
                ' UK gal, so 300 miles gives "36.0".
                If units_volume = "US gal" Then
                    qty = qty * usg2ukg
                ElseIf units_volume = "Liters" Then
                    qty = (qty / usg2l) * usg2ukg
                End If
                calc_econ = VB6.Format((dist / qty), "0.0")
            Else
                ' Reached when units_economy matches none of the four recognised strings,
                ' including when it is empty.
                calc_econ = "-"
            End If
        Else
            ' Also reached when either input is exactly zero, which avoids dividing by zero in
            ' every branch above.
            calc_econ = "-"
        End If
    End Function

    ''' <summary>
    ''' Divides cost by quantity and formats the result to three decimals. For example, cost 45 and
    ''' quantity 12 give "3.750". If either value is zero or negative the result is an empty string,
    ''' so the caller sees nothing instead of a zero or an error.
    ''' </summary>
    Function calc_cost_qty(ByRef fQty As Single, ByRef fCost As Single) As String
        ' returns cost per quantity
        If fQty > 0 And fCost > 0 Then
            calc_cost_qty = VB6.Format((fCost / fQty), "0.000")
        Else
            calc_cost_qty = ""
        End If
    End Function

    ''' <summary>
    ''' Multiplies quantity by unit price and formats the result to two decimals. For example,
    ''' quantity 12 at 3.75 gives "45.00". A zero or negative input gives an empty string, matching
    ''' calc_cost_qty.
    ''' </summary>
    Function calc_cost(ByRef fQty As Single, ByRef fCostQty As Single) As String
        ' returns cost per quantity
        If fQty > 0 And fCostQty > 0 Then
            calc_cost = VB6.Format((fCostQty * fQty), "0.00")
        Else
            calc_cost = ""
        End If
    End Function

    ''' <summary>
    ''' Builds a 15-character string from the current local time: a four-digit year, then two digits
    ''' each for month, day, hour, minute and second, then "p". The resolution is one second, so two
    ''' calls within the same second return the same string. Now is read separately for each part.
    ''' </summary>
    Function assign_ID() As String
        ' returns unique ID
        assign_ID = Format(Year(Now), "0000") + Format(Month(Now), "00") + Format(DateAndTime.Day(Now), "00") _
            + Format(Hour(Now), "00") + Format(Minute(Now), "00") + Format(Second(Now), "00") + "p"
    End Function

    ''' <summary>
    ''' Shifts each character of Source by the character code of the matching key character. The key
    ''' repeats when it is shorter than the source. For example, a source character with code 65
    ''' paired with a key character of code 66 becomes Chr(131). There is no error handler, so a
    ''' failing Asc or Chr call reaches the caller.
    ''' </summary>
    Function encode(ByRef Source As String, ByRef key As String) As String
        ' Simple Encryption Function
        Dim result As String, char1 As Integer, char2 As Integer, keychar As String
        Dim magicnum As Integer, j As Integer
        ' j is a 1-based index into key that advances once per source character.
        j = 1
        For magicnum = 1 To Len(Source)
            char1 = Asc(Mid(Source, magicnum, 1)) ' a character from the string
            keychar = Asc(Mid(key, j, 1)) ' a character from the key
            j = j + 1 ' But the key ain't bulletproof
            ' Wraps j back to the first key character after the last one has been used, so key
            ' characters repeat in the same order.
            If j = Len(key) + 1 Then j = 1
            ' keychar is a String holding the numeric text from Asc. With a number on the other
            ' side, + converts it back and adds numerically rather than joining text.
            char2 = char1 + keychar ' Simple, see :
            result = result & Chr(char2) ' adds the number of the key to the car's ASCII code
        Next
        encode = result
    End Function

    ''' <summary>
    ''' Inverse of encode. It subtracts the same cycling key codes in the same positions, so
    ''' decoding with the same key restores the source. For example, Chr(131) with a key character
    ''' of code 66 gives Chr(65). Because of On Error Resume Next, a failing step does not stop the
    ''' loop: the next statement runs with whatever values the variables still hold, and a result is
    ''' returned even then.
    ''' </summary>
    Function decode(ByRef Source As String, ByRef key As String) As String
        ' Simple Decryption Function
        On Error Resume Next
        Dim result As String, char1 As Integer, char2 As Integer, keychar As String
        Dim magicnum As Integer, j As Integer
        j = 1
        For magicnum = 1 To Len(Source)
            char1 = Asc(Mid(Source, magicnum, 1)) 'a character from the "scrambled" string
            keychar = Asc(Mid(key, j, 1)) 'A character from the key
            j = j + 1
            If j = Len(key) + 1 Then j = 1
            ' Must mirror the addition in encode exactly, position for position, or characters
            ' after the first mismatch come out shifted.
            char2 = char1 - keychar 'Simple decryption : removes the key number to the car's value
            result = result & Chr(char2) 'adds the letter found, to the result string
        Next
        decode = result
    End Function

    ''' <summary>
    ''' Turns an eight-character yyyymmdd string into a date with a two-digit year, joined by
    ''' date_sep. Characters 3–4 are the year, 5–6 the month, and the last two the day. An empty
    ''' input returns an empty string. Shorter inputs are not rejected: Mid and Right just return
    ''' what is there.
    ''' </summary>
    Function fmtDate(ByRef yyyymmdd As String) As String
        ' returns date formatted
        If yyyymmdd <> "" Then
            If date_format = "ddmmyy" Then
                ' With date_sep "/", "ddmmyy" gives dd/mm/yy, taking the day from the last two
                ' characters rather than from fixed positions 7–8.
                fmtDate = Right(yyyymmdd, 2) + date_sep + Mid(yyyymmdd, 5, 2) + date_sep + Mid(yyyymmdd, 3, 2)
            ElseIf date_format = "yymmdd" Then
                fmtDate = Mid(yyyymmdd, 3, 2) + date_sep + Mid(yyyymmdd, 5, 2) + date_sep + Right(yyyymmdd, 2)
            Else
                ' Default month-first layout, mm/dd/yy, used for any date_format other than the
                ' two tested above.
                fmtDate = Mid(yyyymmdd, 5, 2) + date_sep + Right(yyyymmdd, 2) + date_sep + Mid(yyyymmdd, 3, 2)
            End If
        Else
            fmtDate = ""
        End If
    End Function

    ''' <summary>
    ''' Same layouts as fmtDate, but the year comes from the first four characters, so "ddmmyy"
    ''' gives dd/mm/yyyy, "yymmdd" gives yyyy/mm/dd, and anything else gives mm/dd/yyyy.
    ''' </summary>
    Function fmtDate4Y(ByRef yyyymmdd As String) As String
        ' returns date formatted (with 4 digit year)
        If yyyymmdd <> "" Then
            If date_format = "ddmmyy" Then
                fmtDate4Y = Right(yyyymmdd, 2) + date_sep + Mid(yyyymmdd, 5, 2) + date_sep + Left(yyyymmdd, 4)
            ElseIf date_format = "yymmdd" Then
                fmtDate4Y = Left(yyyymmdd, 4) + date_sep + Mid(yyyymmdd, 5, 2) + date_sep + Right(yyyymmdd, 2)
            Else
                fmtDate4Y = Mid(yyyymmdd, 5, 2) + date_sep + Right(yyyymmdd, 2) + date_sep + Left(yyyymmdd, 4)
            End If
        Else
            fmtDate4Y = ""
        End If
    End Function

    ''' <summary>
    ''' Subtracts the numeric date from 99999999 and pads it to eight digits, so a later date gives
    ''' a smaller string and an ascending sort lists newest first. Two dates one day apart within a
    ''' month differ by 1 in the result as well. Val reads leading digits only, so non-numeric text
    ''' counts as 0 and gives "99999999".
    ''' </summary>
    Function invDate(ByRef yyyymmdd As String) As String
        ' inverts the the date digits
        If yyyymmdd <> "" Then
            invDate = Format(99999999 - Val(yyyymmdd), "00000000")
        Else
            ' An empty date becomes "00000000", which sorts before every inverted real date, so
            ' undated records come first.
            invDate = "00000000"
        End If
    End Function

    ''' <summary>
    ''' Takes the first two and last two characters of an "hh:mm" time, reads them as a four-digit
    ''' number, and subtracts it from 9999. For example, "08:30" is read as 830 and gives "9169",
    ''' and "17:45" gives "8254", so later times sort first.
    ''' </summary>
    Function invTime(ByRef hhmm As String) As String
        ' inverts the the time digits
        If hhmm <> "" Then
            invTime = Format(9999 - Val(Left(hhmm, 2) + Right(hhmm, 2)), "0000")
        Else
            ' An empty time gives "9999", the same string as "00:00", so undated times sort
            ' together with midnight.
            invTime = "9999"
        End If
    End Function

    ''' <summary>
    ''' Maps "No" to "01" and every other value, including empty, to "00", so in an ascending key
    ''' records not marked "No" come before those marked "No".
    ''' </summary>
    Function keyActive(ByRef ACT As String) As String
        ' active status key
        If ACT = "No" Then
            keyActive = "01"
        Else
            keyActive = "00"
        End If
    End Function

    ''' <summary>
    ''' Substitutes "00:00" for an empty time. Because hhmm is ByRef, the caller's variable is also
    ''' set to "00:00". A non-empty value is returned as given, without checking its format.
    ''' </summary>
    Function keyTime(ByRef hhmm As String) As String
        ' returns time when used for keys
        If hhmm = "" Then hhmm = "00:00"
        keyTime = hhmm
    End Function

    ''' <summary>
    ''' Converts a 24-hour "hh:mm" string to 12-hour text. The hour comes from Val of the first two
    ''' characters, and ":mm" from the last three. An empty input returns an empty string.
    ''' </summary>
    Function fmtTime(ByRef hhmm As String) As String
        ' returns time formatted
        If hhmm <> "" Then
            If Val(Left(hhmm, 2)) = 12 Then
                ' Hour 12 is noon: "12:05" gives "12:05 PM".
                fmtTime = "12" + Right(hhmm, 3) + " PM"
            ElseIf Val(Left(hhmm, 2)) > 12 Then
                ' Hours 13–23 drop 12, and the "#" format removes the leading zero: "17:45" gives
                ' "5:45 PM".
                fmtTime = VB6.Format(Val(Left(hhmm, 2)) - 12, "#") + Right(hhmm, 3) + " PM"
            Else
                If Val(Left(hhmm, 2)) < 1 Then
                    ' Hour 0 is shown as 12 AM: "00:15" gives "12:15 AM". Hours 1–11 fall to the
                    ' next branch, where "09:30" gives "9:30 AM". A single-digit "9:30" also
                    ' works, because Val("9:") reads 9.
                    fmtTime = "12" + Right(hhmm, 3) + " AM"
                Else
                    fmtTime = VB6.Format(Val(Left(hhmm, 2)), "#") + Right(hhmm, 3) + " AM"
                End If
            End If
        Else
            fmtTime = ""
        End If
    End Function

    ''' <summary>
    ''' Formats to two decimals but returns an empty string for exactly zero, so zero amounts show
    ''' as blank. For example, 12.5 gives "12.50" and -3 gives "-3.00".
    ''' </summary>
    Function MyFmt(ByRef value As Double) As String
        ' custom number formatter
        If value = 0 Then
            MyFmt = ""
        Else
            MyFmt = VB6.Format(value, "0.00")
        End If
    End Function

    ''' <summary>
    ''' Deletes the file when it exists and is shorter than 50 bytes (FileLen counts bytes). A
    ''' missing file is ignored. There is no error handler, so if Kill fails, for example on a
    ''' locked file, the exception reaches the caller.
    ''' </summary>
    Sub fix_corrupt_file(ByRef filePath As String)
        ' removes a file if it's length is < 50 chars
        If My.Computer.FileSystem.FileExists(filePath) Then
            ' The 50-byte threshold is the only test; the file's content is not examined.
            If FileLen(filePath) < 50 Then
                Kill(filePath)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sums a term for each character of ID, counting positions from 0. Each term works out to (X +
    ''' 1) * code + X * (codeKey - 1). For example, "AB" gives 65 for position 0 and 66 + 166 + 66 -
    ''' 1 = 297 for position 1, a total of 362. The Integer total is narrowed to Short on return, so
    ''' a total above 32767 raises an overflow exception.
    ''' </summary>
    Public Function calc_code(ByRef ID As String) As Short
        ' calculates user code
        Dim X As Integer, Temp As Integer, Total As Integer
        Total = 0
        For X = 0 To Len(ID) - 1
            Temp = Asc(Mid(ID, (X + 1), 1))
            ' Temp is the character code from Asc. The X * codeKey part is zero for the first
            ' character, so a one-character ID just returns its own code.
            Total = Total + (X * Temp) + (X * codeKey) + Temp - X
        Next X
        calc_code = Total
    End Function

    ''' <summary>
    ''' Mode "off" shows the wait cursor and disables the form, which blocks input while work runs.
    ''' Any other Mode value restores the default cursor and re-enables the form. Calls have to be
    ''' paired, or the form stays disabled.
    ''' </summary>
    Sub mouse(ByRef Mode As String, ByRef frm As Form)
        ' turns on or off hourglass mouse pointer
        If Mode = "off" Then
            Cursor.Current = Cursors.WaitCursor
            frm.Enabled = False
        Else
            Cursor.Current = Cursors.Default
            frm.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Replaces every double quote and every single quote with "?". Each loop pass replaces one
    ''' character, trying double quotes before single quotes. For example, a"b'c becomes a?b?c. txt
    ''' is ByRef, so the caller's string is changed too. On an error a message box is shown and the
    ''' function returns Nothing.
    ''' </summary>
    Public Function FixQuote(ByRef txt As String) As String
        ' replaces the quote chars with "?"
        On Error GoTo Error_Handler
        Dim Temp1, Temp2, Total As Integer
        Temp1 = 1
        ' The loop ends only on a pass that finds neither character. Temp1 starts at 1 so the
        ' first pass runs.
        While Temp1 <> 0 Or Temp2 <> 0
            Total = Len(txt)
            Temp1 = InStr(txt, """")
            Temp2 = InStr(txt, "'")

            If Temp1 <> 0 Then
                ' Left takes the text before the quote and Right the Total - Temp1 characters
                ' after it, so the string length stays the same.
                txt = Left(txt, Temp1 - 1) + "?" + Right(txt, Total - Temp1)
            ElseIf Temp2 <> 0 Then
                txt = Left(txt, Temp2 - 1) + "?" + Right(txt, Total - Temp2)
            End If
        End While
        FixQuote = txt
        Exit Function
Error_Handler:
        ' After the message, execution reaches End Function with FixQuote never assigned, so the
        ' caller gets Nothing rather than a partly fixed string.
        MsgBox("An error occurred while fixing quotes.", MsgBoxStyle.OkOnly, "Error")
    End Function

    ''' <summary>
    ''' Writes one vehicle row. "add" inserts a new row; any other tempType updates every row whose
    ''' VehID equals the given tempVehID. The WHERE uses the VehID passed in, so that value must be
    ''' the one already stored for an update to reach the row. Text fields have single quotes
    ''' doubled so they stay valid SQL literals. Errors go to ShowError, and frmReady is restored in
    ''' Finally whether or not the write worked.
    ''' </summary>
    Sub save_vehicle(ByVal tempType As String, ByVal tempID As Integer, ByVal tempStatus As Short, ByVal tempName As String, ByVal tempVehID As String,
        ByVal tempYear As String, ByVal tempMake As String, ByVal tempModel As String, ByVal tempOdo As String, ByVal tempVIN As String,
        ByVal tempPlate As String, ByVal tempFuel As String, ByVal tempOil As String, ByVal tempTires As String, ByVal tempNotes As String, ByVal tempIns As String)
        ' saves maint vehicle record normally, mods don't have type
        Try
            ' Cleared while the write runs and set back in Finally, so it is True again after both
            ' success and failure.
            frmReady = False

            ' correct required fields
            tempName = Replace(tempName, "'", "''")
            ' Doubling a quote is how a literal single quote is written inside a quoted SQL
            ' string. Without it, a name such as O'Neil would end the literal early and break the
            ' statement.
            tempVehID = Replace(tempVehID, "'", "''")
            tempYear = Replace(tempYear, "'", "''")
            tempMake = Replace(tempMake, "'", "''")
            tempModel = Replace(tempModel, "'", "''")
            ' Val keeps only the leading number and the result is converted back to text. So
            ' "12,345" is stored as "12", and an empty or non-numeric odometer as "0".
            tempOdo = Val(tempOdo)
            tempVIN = Replace(tempVIN, "'", "''")
            tempPlate = Replace(tempPlate, "'", "''")
            tempFuel = Replace(tempFuel, "'", "''")
            tempOil = Replace(tempOil, "'", "''")
            tempTires = Replace(tempTires, "'", "''")
            tempNotes = Replace(tempNotes, "'", "''")
            tempIns = Replace(tempIns, "'", "''")

            ' Check for valid record status
            If InstallType = "Win" Then
                ' A "Win" install stores status 0 whatever status the caller passed in.
                tempStatus = 0
            End If

            ' Build SQL statement
            Dim SQL As String
            If tempType = "add" Then
                ' REC_ID and REC_STATUS go in unquoted as numbers. Every other column, including
                ' Odometer, is sent as a quoted string.
                SQL = "INSERT INTO AutoFileVeh (REC_ID,REC_STATUS,[Name],[VehID],[Year],[Make],[Model],[Odometer],[VIN],[Plate],[Fuel],[Oil],[Tires],[Notes],[Insurance]) VALUES (" _
                    & tempID & "," & tempStatus & ",'" + tempName + "','" + tempVehID + "','" + tempYear + "','" + tempMake + "','" + tempModel _
                    + "','" + tempOdo + "','" + tempVIN + "','" + tempPlate + "','" + tempFuel + "','" + tempOil + "','" + tempTires + "','" + tempNotes + "','" + tempIns + "')"
            Else
                ' The UPDATE also writes REC_STATUS as a quoted value, unlike the INSERT.
                SQL = "UPDATE AutoFileVeh SET REC_STATUS='" & tempStatus & "', [Name]='" + tempName + "', [VehID]='" + tempVehID _
                           + "', [Year]='" + tempYear + "', [Make]='" + tempMake + "', [Model]='" + tempModel + "', [Odometer]='" + tempOdo + "', [VIN]='" + tempVIN _
                           + "', [Plate]='" + tempPlate + "', [Fuel]='" + tempFuel + "', [Oil]='" + tempOil + "', [Tires]='" + tempTires + "', [Notes]='" + tempNotes + "', [Insurance]='" + tempIns _
                           + "' WHERE [VehID]='" + tempVehID + "'"
            End If

            ' Add/Update record
            Dim cmd1 As New OleDbCommand(SQL, con)
            ' The affected-row count is not checked, so an UPDATE that matches no row finishes
            ' without any error.
            Dim recs As Integer
            recs = cmd1.ExecuteNonQuery

        Catch ex As Exception
            ShowError(ex, "save_vehicle")
        Finally
            frmReady = True
        End Try
    End Sub

    ''' <summary>
    ''' Raises the stored odometer of every vehicle with the given name to tempOdo, but only when
    ''' the new reading is numerically larger. The stored reading therefore does not go down through
    ''' this routine. There is no Try block, so any database error reaches the caller.
    ''' </summary>
    Sub update_veh_odo(ByVal tempName As String, ByVal tempOdo As String)
        ' updates vehicle odo for reminders

        ' Correct fields
        tempName = Replace(tempName, "'", "''")
        tempOdo = Replace(tempOdo, "'", "''")

        Dim cmd1 As New OleDbCommand
        cmd1.Connection = con
        ' Vehicles are matched by Name here, unlike save_vehicle, which updates by VehID.
        cmd1.CommandText = "SELECT * FROM AutoFileVeh WHERE [Name]='" + tempName + "'"
        Dim rs As OleDbDataReader = cmd1.ExecuteReader
        If rs.HasRows = True Then
            While rs.Read()
                ' Column 7 is read by position from SELECT *. If the table's columns follow the
                ' INSERT order in save_vehicle, that is Odometer.
                Dim dbOdo As String = rs(7)
                ' Both sides go through Val, so "15000" against "9500" compares as numbers, where
                ' a text comparison would put "9500" higher. An empty stored value counts as 0.
                If Val(tempOdo) > Val(dbOdo) Then
                    Dim SQL As String
                    ' The UPDATE matches on Name, so every vehicle sharing that name gets the new
                    ' reading, not just the row being read.
                    SQL = "UPDATE AutoFileVeh SET [Odometer]='" + tempOdo + "' WHERE [Name]='" + tempName + "'"
                    Dim cmd2 As New OleDbCommand(SQL, con)
                    Dim recs As Integer = cmd2.ExecuteNonQuery
                End If
            End While
        End If
        rs.Close()
    End Sub

    ''' <summary>
    ''' Writes one fuel or expense row to AutoFileFuel. "add" inserts; any other tempType updates
    ''' the row with the same Key. Blank numeric fields are stored as "0" rather than as empty
    ''' strings. Errors are passed to ShowError, and frmReady is restored in Finally.
    ''' </summary>
    Sub save_fuel(ByVal tempType As String, ByVal tempID As Integer, ByVal tempStatus As Short, ByVal tempKey As String, ByVal tempDate As String,
        ByVal tempOdo As String, ByVal tempTrip As String, ByVal tempFillup As String, ByVal tempQty As String, ByVal tempCost As String,
        ByVal tempCostQty As String, ByVal tempComp As String, ByVal tempFuel As String, ByVal tempVend As String, ByVal tempPmt As String,
        ByVal tempCat As String, ByVal tempFor As String, ByVal tempNotes As String)
        ' saves fuel/expense record
        Try
            ' Cleared for the length of the write and set back in Finally on every path.
            frmReady = False

            ' correct fields
            tempKey = Replace(tempKey, "'", "''")
            tempDate = Replace(tempDate, "'", "''")
            tempOdo = Replace(tempOdo, "'", "''")
            tempTrip = Replace(tempTrip, "'", "''")
            tempFillup = Replace(tempFillup, "'", "''")
            tempQty = Replace(tempQty, "'", "''")
            tempCost = Replace(tempCost, "'", "''")
            tempCostQty = Replace(tempCostQty, "'", "''")
            tempComp = Replace(tempComp, "'", "''")
            tempFuel = Replace(tempFuel, "'", "''")
            tempVend = Replace(tempVend, "'", "''")
            tempPmt = Replace(tempPmt, "'", "''")
            tempCat = Replace(tempCat, "'", "''")
            tempFor = Replace(tempFor, "'", "''")
            tempNotes = Replace(tempNotes, "'", "''")

            ' Convert blank fields to 0
            If tempOdo = "" Then tempOdo = "0"
            ' The blank-to-zero step comes after quote escaping, so any text other than an empty
            ' string, including non-numeric text, is kept as entered.
            If tempTrip = "" Then tempTrip = "0"
            If tempFillup = "" Then tempFillup = "0"
            If tempQty = "" Then tempQty = "0"
            If tempCost = "" Then tempCost = "0"
            If tempCostQty = "" Then tempCostQty = "0"

            ' Check for valid record status
            If InstallType = "Win" Then
                ' A "Win" install stores status 0 whatever status was passed in.
                tempStatus = 0
            End If

            ' Build SQL statement
            Dim SQL As String
            ' All data columns, numbers included, are written as quoted strings, so the column
            ' types must accept text.
            If tempType = "add" Then
                SQL = "INSERT INTO AutoFileFuel (REC_ID,REC_STATUS,[Key],[Date],[Odometer],[Trip],[Fillup],[Qty],[Cost],[CostQty],[CompEcon],[FuelGrade],[Vendor],[PmtType],[Category],[For],[Notes])" _
                    + " VALUES (" & tempID & "," & tempStatus & ",'" + tempKey _
                    + "','" + tempDate + "','" + tempOdo + "','" + tempTrip + "','" + tempFillup + "','" + tempQty + "','" + tempCost + "','" + tempCostQty _
                    + "','" + tempComp + "','" + tempFuel + "','" + tempVend + "','" + tempPmt + "','" + tempCat + "','" + tempFor + "','" + tempNotes + "')"
            Else
                ' The row is found by the Key value passed in; the same value is also written back
                ' into Key.
                SQL = "UPDATE AutoFileFuel SET REC_STATUS='" & tempStatus & "', [Key]='" + tempKey + "', [Date]='" + tempDate + "', [Odometer]='" + tempOdo _
                    + "', [Trip]='" + tempTrip + "', [Fillup]='" + tempFillup + "', [Qty]='" + tempQty + "', [Cost]='" + tempCost + "', [CostQty]='" + tempCostQty _
                    + "', [CompEcon]='" + tempComp + "', [FuelGrade]='" + tempFuel + "', [Vendor]='" + tempVend + "', [PmtType]='" + tempPmt + "', [Category]='" + tempCat _
                    + "', [For]='" + tempFor + "', [Notes]='" + tempNotes + "' WHERE [Key]='" + tempKey + "'"
            End If

            ' Add/Update record
            Dim cmd1 As New OleDbCommand(SQL, con)
            Dim recs As Integer
            recs = cmd1.ExecuteNonQuery

        Catch ex As Exception
            ShowError(ex, "save_fuel")
        Finally
            frmReady = True
        End Try
    End Sub

    ''' <summary>
    ''' Writes one trip row to AutoFileTrip. "add" inserts; anything else updates the row with the
    ''' same Key. Unlike save_fuel and save_service, empty odometer, distance and duration fields
    ''' are stored as empty strings, not "0". Errors go to ShowError, and frmReady is restored in
    ''' Finally.
    ''' </summary>
    Sub save_trip(ByVal tempType As String, ByVal tempID As Integer, ByVal tempStatus As Short, ByVal tempKey As String, ByVal tempDate1 As String,
        ByVal tempTime1 As String, ByVal tempDate2 As String, ByVal tempTime2 As String, ByVal tempDuration As String, ByVal tempOdo1 As String,
        ByVal tempOdo2 As String, ByVal tempDist As String, ByVal tempDest As String, ByVal tempCat As String, ByVal tempFor As String,
        ByVal tempWhy As String, ByVal tempNotes As String)
        ' saves trip record
        Try
            ' Cleared for the write and restored in Finally.
            frmReady = False

            ' correct fields
            tempKey = Replace(tempKey, "'", "''")
            ' Every field, including the times and odometer readings, has its quotes doubled the
            ' same way. No field is converted to a number here.
            tempDate1 = Replace(tempDate1, "'", "''")
            tempTime1 = Replace(tempTime1, "'", "''")
            tempDate2 = Replace(tempDate2, "'", "''")
            tempTime2 = Replace(tempTime2, "'", "''")
            tempDuration = Replace(tempDuration, "'", "''")
            tempOdo1 = Replace(tempOdo1, "'", "''")
            tempOdo2 = Replace(tempOdo2, "'", "''")
            tempDist = Replace(tempDist, "'", "''")
            tempDest = Replace(tempDest, "'", "''")
            tempCat = Replace(tempCat, "'", "''")
            tempFor = Replace(tempFor, "'", "''")
            tempWhy = Replace(tempWhy, "'", "''")
            tempNotes = Replace(tempNotes, "'", "''")

            ' Check for valid record status
            If InstallType = "Win" Then
                tempStatus = 0
            End If

            ' Build SQL statement
            Dim SQL As String
            ' Start and end date, time and odometer are stored as given. Duration and Distance are
            ' taken from the caller rather than worked out here.
            If tempType = "add" Then
                SQL = "INSERT INTO AutoFileTrip (REC_ID,REC_STATUS,[Key],[StartDate],[StartTime],[EndDate],[EndTime],[Duration],[StartOdometer],[EndOdometer],[Distance],[Destination],[Category],[For],[Why],[Notes])" _
                    + " VALUES (" & tempID & "," & tempStatus & ",'" + tempKey + "','" + tempDate1 + "','" + tempTime1 + "','" + tempDate2 + "','" + tempTime2 _
                    + "','" + tempDuration + "','" + tempOdo1 + "','" + tempOdo2 + "','" + tempDist + "','" + tempDest + "','" + tempCat + "','" + tempFor + "','" + tempWhy + "','" + tempNotes + "')"
            Else
                SQL = "UPDATE AutoFileTrip SET REC_STATUS='" & tempStatus & "', [Key]='" + tempKey + "', [StartDate]='" + tempDate1 + "', [StartTime]='" + tempTime1 _
                    + "', [EndDate]='" + tempDate2 + "', [EndTime]='" + tempTime2 + "', [Duration]='" + tempDuration + "', [StartOdometer]='" + tempOdo1 + "', [EndOdometer]='" + tempOdo2 _
                    + "', [Distance]='" + tempDist + "', [Destination]='" + tempDest + "', [Category]='" + tempCat + "', [For]='" + tempFor + "', [Why]='" + tempWhy _
                    + "', [Notes]='" + tempNotes + "' WHERE [Key]='" + tempKey + "'"
            End If

            ' Add/Update record
            Dim cmd1 As New OleDbCommand(SQL, con)
            Dim recs As Integer
            recs = cmd1.ExecuteNonQuery

        Catch ex As Exception
            ShowError(ex, "save_trip")
        Finally
            frmReady = True
        End Try
    End Sub

    ''' <summary>
    ''' Writes one service or expense row to AutoFileSDat. "add" inserts; anything else updates the
    ''' row with the same Key. strSQL is declared before Try so the error message can include the
    ''' statement that failed. Numeric fields have quotes removed instead of doubled, and blanks
    ''' become "0".
    ''' </summary>
    Sub save_service(ByVal tempType As String, ByVal tempID As Integer, ByVal tempStatus As Short, ByVal tempKey As String, ByVal tempService As String,
        ByVal tempDate As String, ByVal tempOdometer As String, ByVal tempWarranty As String, ByVal tempCost As String, ByVal tempParts As String,
        ByVal tempLabor As String, ByVal tempTax As String, ByVal tempCategory As String, ByVal tempVend As String, ByVal tempPmt As String,
        ByVal tempDesc As String, ByVal tempNotes As String)
        ' saves service data record
        Dim strSQL As String = "" ' in case of error
        ' Everything up to the end of the write is inside this block, so failures in escaping or
        ' in building the SQL are reported too.
        Try
            frmReady = False

            ' correct fields
            tempKey = Replace(tempKey, "'", "''")
            tempService = Replace(tempService, "'", "''")
            tempDate = Replace(tempDate, "'", "''")
            ' Amount and odometer fields have quotes removed rather than doubled. For example,
            ' "1'250" becomes "1250", so a quote used as a thousands mark does not end up in the
            ' stored number.
            tempOdometer = Replace(tempOdometer, "'", "")
            tempWarranty = Replace(tempWarranty, "'", "")
            tempCost = Replace(tempCost, "'", "")
            tempParts = Replace(tempParts, "'", "")
            tempLabor = Replace(tempLabor, "'", "")
            tempTax = Replace(tempTax, "'", "")
            tempCategory = Replace(tempCategory, "'", "''")
            tempVend = Replace(tempVend, "'", "''")
            tempPmt = Replace(tempPmt, "'", "''")
            tempDesc = Replace(tempDesc, "'", "''")
            tempNotes = Replace(tempNotes, "'", "''")

            ' Convert blank fields to 0
            If tempOdometer = "" Then tempOdometer = "0"
            ' Blank amounts become "0" after the quotes are removed, so a field holding only a
            ' quote is also stored as "0".
            If tempWarranty = "" Then tempWarranty = "0"
            If tempCost = "" Then tempCost = "0"
            If tempParts = "" Then tempParts = "0"
            If tempLabor = "" Then tempLabor = "0"
            If tempTax = "" Then tempTax = "0"

            ' Check for valid record status
            If InstallType = "Win" Then
                tempStatus = 0
            End If

            ' Build SQL statement
            If tempType = "add" Then
                strSQL = "INSERT INTO AutoFileSDat (REC_ID,REC_STATUS,[Key],[Service],[Date],[Odometer],[Warranty],[Cost],[Parts],[Labor],[Tax],[Category],[Vendor],[PmtType],[Desc],[Notes])" _
                    + " VALUES (" & tempID & "," & tempStatus & ",'" + tempKey + "','" + tempService + "','" + tempDate + "','" + tempOdometer + "','" + tempWarranty + "','" + tempCost + "','" + tempParts _
                    + "','" + tempLabor + "','" + tempTax + "','" + tempCategory + "','" + tempVend + "','" + tempPmt + "','" + tempDesc + "','" + tempNotes + "')"
            Else
                ' The row is found by the Key value passed in.
                strSQL = "UPDATE AutoFileSDat SET REC_STATUS='" & tempStatus & "', [Key]='" + tempKey + "', [Service]='" + tempService + "', [Date]='" + tempDate + "', [Odometer]='" + tempOdometer _
                    + "', [Warranty]='" + tempWarranty + "', [Cost]='" + tempCost + "', [Parts]='" + tempParts + "', [Labor]='" + tempLabor + "', [Tax]='" + tempTax _
                    + "', [Category]='" + tempCategory + "', [Vendor]='" + tempVend + "', [PmtType]='" + tempPmt + "', [Desc]='" + tempDesc + "', [Notes]='" + tempNotes + "' WHERE [Key]='" + tempKey + "'"
            End If

            ' Add/Update record
            Dim cmd1 As New OleDbCommand(strSQL, con)
            Dim recs As Integer
            recs = cmd1.ExecuteNonQuery

        Catch ex As Exception
            ' Adds the full SQL text to the reported context; it is empty if the failure happened
            ' before the statement was built.
            ShowError(ex, "save_service (SQL=" + strSQL + ")")
        Finally
            frmReady = True
        End Try
    End Sub

    ''' <summary>
    ''' Saves a service type row. For "add", the row is inserted only if no row in AutoFileSTyp
    ''' already has the same Key, so adding a duplicate does nothing and raises no error. Any other
    ''' tempType updates the row with that Key. Errors go to ShowError, and frmReady is restored in
    ''' Finally.
    ''' </summary>
    Sub save_service_type(ByVal tempType As String, ByVal tempID As Integer, ByVal tempStatus As Short, ByVal tempKey As String, ByVal tempService As String,
        ByVal tempRepeatDistOn As String, ByVal tempRepeatDist As String, ByVal tempRepeatTimeOn As String, ByVal tempRepeatTime As String,
        ByVal tempRepeatUnits As String, ByVal tempFromLast As String, ByVal tempNotes As String)
        ' saves service type record
        Try
            ' Cleared for the lookup and write and restored in Finally.
            frmReady = False

            ' correct fields
            tempKey = Replace(tempKey, "'", "''")
            tempService = Replace(tempService, "'", "''")
            tempRepeatDistOn = Replace(tempRepeatDistOn, "'", "''")
            tempRepeatDist = Replace(tempRepeatDist, "'", "''")
            tempRepeatTimeOn = Replace(tempRepeatTimeOn, "'", "''")
            tempRepeatTime = Replace(tempRepeatTime, "'", "''")
            tempRepeatUnits = Replace(tempRepeatUnits, "'", "''")
            tempFromLast = Replace(tempFromLast, "'", "''")
            tempNotes = Replace(tempNotes, "'", "''")

            Dim cmd1 As New OleDbCommand
            cmd1.Connection = con

            ' determine record status for load
            If InstallType = "Win" Then tempStatus = 0

            ' Construct SQL
            Dim SQL As String
            Dim recs As Integer
            ' Only the "add" path reads before it writes. The UPDATE path writes without checking
            ' that the key exists.
            If tempType = "add" Then
                ' The duplicate check compares the escaped key with the stored Key, so the insert
                ' is skipped only for an exact Key match.
                cmd1.CommandText = "SELECT [Key] FROM AutoFileSTyp WHERE [Key]='" + tempKey + "'"
                Dim rs As OleDbDataReader = cmd1.ExecuteReader
                ' When a row already exists, neither the service name nor the repeat settings are
                ' changed. The caller has to use the update path for that.
                If rs.HasRows = False Then
                    Dim newstatus As String = "0"
                    If InstallType <> "Win" Then newstatus = "8"
                    SQL = "INSERT INTO AutoFileSTyp (REC_ID,REC_STATUS,[Key],[Service],[RepeatDistOn],[RepeatDist],[RepeatTimeOn],[RepeatTime],[RepeatUnits],[FromLast],[Notes]) VALUES (" _
                        & tempID & "," & tempStatus & ",'" + tempKey + "','" + tempService + "','" + tempRepeatDistOn + "','" + tempRepeatDist + "','" + tempRepeatTimeOn _
                        + "','" + tempRepeatTime + "','" + tempRepeatUnits + "','" + tempFromLast + "','" + tempNotes + "')"
                    Dim cmd2 As New OleDbCommand(SQL, con)
                    recs = cmd2.ExecuteNonQuery
                End If
                rs.Close()
            Else
                ' Repeat flags, intervals and units are all stored as text, exactly as the caller
                ' supplied them.
                SQL = "UPDATE AutoFileSTyp SET REC_STATUS='" & tempStatus & "', [Key]='" + tempKey + "', [Service]='" + tempService + "', [RepeatDistOn]='" + tempRepeatDistOn + "', [RepeatDist]='" + tempRepeatDist _
                    + "', [RepeatTimeOn]='" + tempRepeatTimeOn + "', [RepeatTime]='" + tempRepeatTime + "', [RepeatUnits]='" + tempRepeatUnits + "', [FromLast]='" + tempFromLast + "', [Notes]='" + tempNotes _
                    + "' WHERE [Key]='" + tempKey + "'"
                Dim cmd2 As New OleDbCommand(SQL, con)
                recs = cmd2.ExecuteNonQuery
            End If
        Catch ex As Exception
            ShowError(ex, "save_service_type")
        Finally
            frmReady = True
        End Try
    End Sub

    ''' <summary>
    ''' Writes the repeat settings for one service row to AutoFileSVeh. "add" inserts without
    ''' checking for an existing Key; anything else updates the row with the given Key. Errors go to
    ''' ShowError, and frmReady is restored in Finally.
    ''' </summary>
    Sub save_service_veh(ByVal tempType As String, ByVal tempID As Integer, ByVal tempStatus As Short, ByVal tempKey As String,
        ByVal tempRepeatDistOn As String, ByVal tempRepeatDist As String, ByVal tempRepeatTimeOn As String, ByVal tempRepeatTime As String,
        ByVal tempRepeatUnits As String, ByVal tempFromLast As String, ByVal tempNotes As String)
        ' saves service data record
        Try
            frmReady = False

            ' correct fields
            tempKey = Replace(tempKey, "'", "''")
            tempRepeatDistOn = Replace(tempRepeatDistOn, "'", "''")
            tempRepeatDist = Replace(tempRepeatDist, "'", "''")
            tempRepeatTimeOn = Replace(tempRepeatTimeOn, "'", "''")
            tempRepeatTime = Replace(tempRepeatTime, "'", "''")
            tempRepeatUnits = Replace(tempRepeatUnits, "'", "''")
            tempFromLast = Replace(tempFromLast, "'", "''")
            tempNotes = Replace(tempNotes, "'", "''")

            ' Check for valid record status
            If InstallType = "Win" Then
                tempStatus = 0
            End If

            ' Build SQL statement
            Dim SQL As String
            ' With no existence check, adding the same Key twice can create two rows, unless the
            ' table itself rejects it. Either way, the error goes to ShowError.
            If tempType = "add" Then
                SQL = "INSERT INTO AutoFileSVeh (REC_ID,REC_STATUS,[Key],[RepeatDistOn],[RepeatDist],[RepeatTimeOn],[RepeatTime],[RepeatUnits],[FromLast],[Notes])" _
                    + " VALUES (" & tempID & "," & tempStatus & ",'" + tempKey + "','" + tempRepeatDistOn + "','" + tempRepeatDist + "','" + tempRepeatTimeOn _
                    + "','" + tempRepeatTime + "','" + tempRepeatUnits + "','" + tempFromLast + "','" + tempNotes + "')"
            Else
                SQL = "UPDATE AutoFileSVeh SET REC_STATUS='" & tempStatus & "', [Key]='" + tempKey + "', [RepeatDistOn]='" + tempRepeatDistOn _
                    + "', [RepeatDist]='" + tempRepeatDist + "', [RepeatTimeOn]='" + tempRepeatTimeOn + "', [RepeatTime]='" + tempRepeatTime + "', [RepeatUnits]='" + tempRepeatUnits _
                    + "', [FromLast]='" + tempFromLast + "', [Notes]='" + tempNotes + "' WHERE [Key]='" + tempKey + "'"
            End If

            ' Add/Update record
            Dim cmd1 As New OleDbCommand(SQL, con)
            Dim recs As Integer
            recs = cmd1.ExecuteNonQuery

        Catch ex As Exception
            ShowError(ex, "save_service_veh")
        Finally
            frmReady = True
        End Try
    End Sub

    ''' <summary>
    ''' Writes one service reminder row to AutoFileSRem, holding the due date and odometer for a
    ''' service. "add" inserts; anything else updates the row with the same Key. If no key is given,
    ''' one is generated from the current time and the service name. Errors go to ShowError, and
    ''' frmReady is restored in Finally.
    ''' </summary>
    Sub save_service_rem(ByVal tempType As String, ByVal tempID As Integer, ByVal tempStatus As Short, ByVal tempKey As String, ByVal tempService As String, ByVal tempDate As String, ByVal tempOdometer As String)
        ' saves service remonder record
        Try
            frmReady = False

            ' correct fields
            tempKey = Replace(tempKey, "'", "''")
            tempService = Replace(tempService, "'", "''")
            tempDate = Replace(tempDate, "'", "''")
            tempOdometer = Replace(tempOdometer, "'", "''")
            ' The generated key is the 15-character assign_ID timestamp, then "~000000~", then the
            ' already-escaped service name. This is done on both paths, so an update given an
            ' empty key matches only a row that already has that newly generated key.
            If tempKey = "" Then tempKey = assign_ID() + "~000000~" + tempService

            ' Check for valid record status
            If InstallType = "Win" Then
                tempStatus = 0
            End If

            ' Build SQL statement
            Dim SQL As String
            ' Date and Odometer are stored as the caller passed them, with no blank-to-zero step.
            If tempType = "add" Then
                SQL = "INSERT INTO AutoFileSRem (REC_ID,REC_STATUS,[Key],[Service],[Date],[Odometer])" _
                    + " VALUES (" & tempID & "," & tempStatus & ",'" + tempKey + "','" + tempService + "','" + tempDate + "','" + tempOdometer + "')"
            Else
                SQL = "UPDATE AutoFileSRem SET REC_STATUS='" & tempStatus & "', [Key]='" + tempKey + "', [Service]='" + tempService _
                    + "', [Date]='" + tempDate + "', [Odometer]='" + tempOdometer + "' WHERE [Key]='" + tempKey + "'"
            End If

            ' Add/Update record
            Dim cmd1 As New OleDbCommand(SQL, con)
            Dim recs As Integer
            recs = cmd1.ExecuteNonQuery

        Catch ex As Exception
            ShowError(ex, "save_service_rem")
        Finally
            frmReady = True
        End Try
    End Sub

    ''' <summary>
    ''' Saves a row in a one-item list table named by table_name. The table must have REC_ID,
    ''' REC_STATUS, Key and MasterItem columns. For "add", the row is inserted only if no row has
    ''' the same Key, so duplicates are skipped without an error. Any other tempType updates the row
    ''' with that Key.
    ''' </summary>
    Sub save_master_short(ByVal table_name As String, ByVal tempType As String, ByVal tempID As Integer, ByVal tempStatus As Short,
        ByVal tempKey As String, ByVal tempItem As String)
        ' saves master with a single field
        Try
            frmReady = False

            ' correct fields
            tempKey = Replace(tempKey, "'", "''")
            tempItem = Replace(tempItem, "'", "''")

            Dim cmd1 As New OleDbCommand
            cmd1.Connection = con

            ' determine record status for load
            If InstallType = "Win" Then tempStatus = 0

            Dim SQL As String, recs As Integer
            ' Only the "add" path checks whether the key exists; the update path writes straight
            ' away.
            If tempType = "add" Then
                ' table_name is put into the SQL directly, without escaping, so callers must pass
                ' a table name that actually exists.
                cmd1.CommandText = "SELECT [Key] FROM " + table_name + " WHERE [Key]='" + tempKey + "'"
                Dim rs As OleDbDataReader = cmd1.ExecuteReader
                ' If the key already exists, the existing MasterItem is kept and nothing is
                ' written.
                If rs.HasRows = False Then
                    Dim newstatus As String = "0"
                    If InstallType <> "Win" Then newstatus = "8"
                    SQL = "INSERT INTO " + table_name + " (REC_ID,REC_STATUS,[Key],[MasterItem]) VALUES (" _
                        & tempID & "," & tempStatus & ",'" + tempKey + "','" + tempItem + "')"
                    Dim cmd2 As New OleDbCommand(SQL, con)
                    recs = cmd2.ExecuteNonQuery
                End If
                rs.Close()
            Else
                ' Key is written back with the same value used in the WHERE, so this path cannot
                ' change an item's key.
                SQL = "UPDATE " + table_name + " SET REC_STATUS='" & tempStatus _
                    & "', [Key]='" + tempKey + "', [MasterItem]='" + tempItem + "' WHERE [Key]='" + tempKey + "'"
                Dim cmd2 As New OleDbCommand(SQL, con)
                recs = cmd2.ExecuteNonQuery
            End If
        Catch ex As Exception
            ' The table name is added to the error context, because one routine serves several
            ' tables.
            ShowError(ex, "save_master_short: " + table_name)
        Finally
            frmReady = True
        End Try
    End Sub

    ''' <summary>
    ''' Same add-if-absent and update-by-Key flow as save_master_short, with Phone, Address and
    ''' Notes columns in addition to MasterItem. All five text values have their quotes doubled. The
    ''' table named by table_name must have all of these columns.
    ''' </summary>
    Sub save_master_long(ByVal table_name As String, ByVal tempType As String, ByVal tempID As Integer, ByVal tempStatus As Short,
        ByVal tempKey As String, ByVal tempItem As String, ByVal tempPhone As String, ByVal tempAddress As String, ByVal tempNotes As String)
        ' saves master with 4 fields
        Try
            frmReady = False

            ' correct fields
            tempKey = Replace(tempKey, "'", "''")
            tempItem = Replace(tempItem, "'", "''")
            tempPhone = Replace(tempPhone, "'", "''")
            tempAddress = Replace(tempAddress, "'", "''")
            tempNotes = Replace(tempNotes, "'", "''")

            Dim cmd1 As New OleDbCommand
            cmd1.Connection = con

            ' determine record status for load
            If InstallType = "Win" Then tempStatus = 0

            Dim SQL As String, recs As Integer
            If tempType = "add" Then
                ' Duplicate check on Key only. When a row already exists, nothing is inserted and
                ' its phone, address and notes are not changed.
                cmd1.CommandText = "SELECT [Key] FROM " + table_name + " WHERE [Key]='" + tempKey + "'"
                Dim rs As OleDbDataReader = cmd1.ExecuteReader
                If rs.HasRows = False Then
                    Dim newstatus As String = "0"
                    If InstallType <> "Win" Then newstatus = "8"
                    SQL = "INSERT INTO " + table_name + " (REC_ID,REC_STATUS,[Key],[MasterItem],[Phone],[Address],[Notes]) VALUES (" _
                        & tempID & "," & tempStatus & ",'" + tempKey + "','" + tempItem + "','" + tempPhone + "','" + tempAddress + "','" + tempNotes + "')"
                    Dim cmd2 As New OleDbCommand(SQL, con)
                    recs = cmd2.ExecuteNonQuery
                End If
                rs.Close()
            Else
                ' All four item fields are overwritten on update, so callers must pass the current
                ' values of any fields they are not changing.
                SQL = "UPDATE " + table_name + " SET REC_STATUS='" & tempStatus & "', [Key]='" + tempKey + "', [MasterItem]='" + tempItem + "', [Phone]='" + tempPhone _
                    + "', [Address]='" + tempAddress + "', [Notes]='" + tempNotes + "' WHERE [Key]='" + tempKey + "'"
                Dim cmd2 As New OleDbCommand(SQL, con)
                recs = cmd2.ExecuteNonQuery
            End If
        Catch ex As Exception
            ShowError(ex, "save_master_long: " + table_name)
        Finally
            frmReady = True
        End Try
    End Sub

    ''' <summary>
    ''' Writes one memo row to AutoFileMemo. The Title is the only lookup column: "add" inserts
    ''' without checking for an existing title, and any other tempType updates the row whose Title
    ''' equals tempTitle. Errors go to ShowError, and frmReady is restored in Finally.
    ''' </summary>
    Sub save_memo(ByVal tempType As String, ByVal tempID As Integer, ByVal tempStatus As Short, ByVal tempTitle As String, ByVal tempNotes As String)
        ' saves memo record
        Try
            frmReady = False

            tempTitle = Replace(tempTitle, "'", "''")
            tempNotes = Replace(tempNotes, "'", "''")

            ' Check for valid record status
            If InstallType = "Win" Then
                tempStatus = 0
            End If

            ' Build SQL statement
            Dim SQL As String
            If tempType = "add" Then
                SQL = "INSERT INTO AutoFileMemo (REC_ID,REC_STATUS,[Title],[Notes])" _
                    + " VALUES (" & tempID & "," & tempStatus & ",'" + tempTitle + "','" + tempNotes + "')"
            Else
                ' The WHERE uses the same title that is being written, so the title given must
                ' match the stored one for the update to reach the row.
                SQL = "UPDATE AutoFileMemo SET REC_STATUS='" & tempStatus & "', [Title]='" + tempTitle + "', [Notes]='" + tempNotes + "' WHERE [Title]='" + tempTitle + "'"
            End If

            ' Add/Update record
            Dim cmd1 As New OleDbCommand(SQL, con)
            Dim recs As Integer
            recs = cmd1.ExecuteNonQuery

        Catch ex As Exception
            ShowError(ex, "save_memo")
        Finally
            frmReady = True
        End Try
    End Sub

    ''' <summary>
    ''' Fills every db* array with fixed field definitions and returns no value, so it is called
    ''' only for its side effects. Each block writes row 0 (a count repeated in all three columns),
    ''' then one row per field (label, column name, length), then Other1 to Other6 placeholder rows
    ''' of length "10" that fill the remaining slots. Each index written has to stay within the
    ''' bounds declared for that array.
    ''' </summary>
    Function LoadFieldsArray()
        ' define db structures
        ' Vehicle fields
        dbVehicle(0, 0) = "12"
        ' The vehicle table has 13 named fields after row 0, Name through Insurance, followed by
        ' six placeholder rows.
        dbVehicle(0, 1) = "12"
        dbVehicle(0, 2) = "12"
        dbVehicle(1, 0) = "Vehicle Name"
        dbVehicle(1, 1) = "Name"
        dbVehicle(1, 2) = "100"
        dbVehicle(2, 0) = "Vehicle ID"
        dbVehicle(2, 1) = "VehID"
        dbVehicle(2, 2) = "200"
        dbVehicle(3, 0) = "Year"
        dbVehicle(3, 1) = "Year"
        dbVehicle(3, 2) = "5"
        dbVehicle(4, 0) = "Make"
        dbVehicle(4, 1) = "Make"
        dbVehicle(4, 2) = "50"
        dbVehicle(5, 0) = "Model"
        dbVehicle(5, 1) = "Model"
        dbVehicle(5, 2) = "50"
        dbVehicle(6, 0) = "Odometer"
        dbVehicle(6, 1) = "Odometer"
        dbVehicle(6, 2) = "10"
        dbVehicle(7, 0) = "VIN #"
        dbVehicle(7, 1) = "VIN"
        dbVehicle(7, 2) = "20"
        dbVehicle(8, 0) = "Plate #"
        dbVehicle(8, 1) = "Plate"
        dbVehicle(8, 2) = "20"
        dbVehicle(9, 0) = "Fuel"
        dbVehicle(9, 1) = "Fuel"
        dbVehicle(9, 2) = "50"
        dbVehicle(10, 0) = "Oil"
        dbVehicle(10, 1) = "Oil"
        dbVehicle(10, 2) = "50"
        dbVehicle(11, 0) = "Tires"
        dbVehicle(11, 1) = "Tires"
        dbVehicle(11, 2) = "100"
        dbVehicle(12, 0) = "Notes"
        dbVehicle(12, 1) = "Notes"
        dbVehicle(12, 2) = "2000"
        dbVehicle(13, 0) = "Insurance"
        dbVehicle(13, 1) = "Insurance"
        dbVehicle(13, 2) = "10"
        dbVehicle(14, 0) = "Other1"
        dbVehicle(14, 1) = "Other1"
        dbVehicle(14, 2) = "10"
        dbVehicle(15, 0) = "Other2"
        dbVehicle(15, 1) = "Other2"
        dbVehicle(15, 2) = "10"
        dbVehicle(16, 0) = "Other3"
        dbVehicle(16, 1) = "Other3"
        dbVehicle(16, 2) = "10"
        dbVehicle(17, 0) = "Other4"
        dbVehicle(17, 1) = "Other4"
        dbVehicle(17, 2) = "10"
        dbVehicle(18, 0) = "Other5"
        dbVehicle(18, 1) = "Other5"
        dbVehicle(18, 2) = "10"
        dbVehicle(19, 0) = "Other6"
        dbVehicle(19, 1) = "Other6"
        dbVehicle(19, 2) = "10"

        ' Fuel fields
        dbFuel(0, 0) = "15"
        ' The fuel rows use the same column names as save_fuel's statements, from Key to Notes, in
        ' the same order.
        dbFuel(0, 1) = "15"
        dbFuel(0, 2) = "15"
        dbFuel(1, 0) = "Key"
        dbFuel(1, 1) = "Key"
        dbFuel(1, 2) = "100"
        dbFuel(2, 0) = "Date"
        dbFuel(2, 1) = "Date"
        dbFuel(2, 2) = "20"
        dbFuel(3, 0) = "Odometer"
        dbFuel(3, 1) = "Odometer"
        dbFuel(3, 2) = "10"
        dbFuel(4, 0) = "Trip"
        dbFuel(4, 1) = "Trip"
        dbFuel(4, 2) = "10"
        dbFuel(5, 0) = "Fillup"
        dbFuel(5, 1) = "Fillup"
        dbFuel(5, 2) = "10"
        dbFuel(6, 0) = "Fuel Qty"
        dbFuel(6, 1) = "Qty"
        dbFuel(6, 2) = "10"
        dbFuel(7, 0) = "Fuel Cost"
        dbFuel(7, 1) = "Cost"
        dbFuel(7, 2) = "10"
        dbFuel(8, 0) = "Cost / Qty"
        dbFuel(8, 1) = "CostQty"
        dbFuel(8, 2) = "10"
        dbFuel(9, 0) = "Computer Economy"
        dbFuel(9, 1) = "CompEcon"
        dbFuel(9, 2) = "10"
        dbFuel(10, 0) = "Fuel Grade"
        dbFuel(10, 1) = "FuelGrade"
        dbFuel(10, 2) = "50"
        dbFuel(11, 0) = "Vendor"
        dbFuel(11, 1) = "Vendor"
        dbFuel(11, 2) = "100"
        dbFuel(12, 0) = "Payment Type"
        dbFuel(12, 1) = "PmtType"
        dbFuel(12, 2) = "100"
        dbFuel(13, 0) = "Category"
        dbFuel(13, 1) = "Category"
        dbFuel(13, 2) = "100"
        dbFuel(14, 0) = "For"
        dbFuel(14, 1) = "For"
        dbFuel(14, 2) = "100"
        dbFuel(15, 0) = "Notes"
        dbFuel(15, 1) = "Notes"
        dbFuel(15, 2) = "2000"
        dbFuel(16, 0) = "Other1"
        dbFuel(16, 1) = "Other1"
        dbFuel(16, 2) = "10"
        dbFuel(17, 0) = "Other2"
        dbFuel(17, 1) = "Other2"
        dbFuel(17, 2) = "10"
        dbFuel(18, 0) = "Other3"
        dbFuel(18, 1) = "Other3"
        dbFuel(18, 2) = "10"
        dbFuel(19, 0) = "Other4"
        dbFuel(19, 1) = "Other4"
        dbFuel(19, 2) = "10"
        dbFuel(20, 0) = "Other5"
        dbFuel(20, 1) = "Other5"
        dbFuel(20, 2) = "10"
        dbFuel(21, 0) = "Other6"
        dbFuel(21, 1) = "Other6"
        dbFuel(21, 2) = "10"

        ' Trip Fields
        dbTrip(0, 0) = "11"
        ' The trip definition lists start date and time but no end date, end time or duration
        ' rows, even though save_trip writes those columns.
        dbTrip(0, 1) = "11"
        dbTrip(0, 2) = "11"
        dbTrip(1, 0) = "Key"
        dbTrip(1, 1) = "Key"
        dbTrip(1, 2) = "100"
        dbTrip(2, 0) = "Start Date"
        dbTrip(2, 1) = "StartDate"
        dbTrip(2, 2) = "20"
        dbTrip(3, 0) = "Start Time"
        dbTrip(3, 1) = "StartTime"
        dbTrip(3, 2) = "20"
        dbTrip(4, 0) = "Start Odometer"
        dbTrip(4, 1) = "StartOdometer"
        dbTrip(4, 2) = "10"
        dbTrip(5, 0) = "End Odometer"
        dbTrip(5, 1) = "EndOdometer"
        dbTrip(5, 2) = "10"
        dbTrip(6, 0) = "Distance"
        dbTrip(6, 1) = "Distance"
        dbTrip(6, 2) = "10"
        dbTrip(7, 0) = "Destination"
        dbTrip(7, 1) = "Destination"
        dbTrip(7, 2) = "100"
        dbTrip(8, 0) = "Category"
        dbTrip(8, 1) = "Category"
        dbTrip(8, 2) = "100"
        dbTrip(9, 0) = "For"
        dbTrip(9, 1) = "For"
        dbTrip(9, 2) = "100"
        dbTrip(10, 0) = "Why"
        dbTrip(10, 1) = "Why"
        dbTrip(10, 2) = "100"
        dbTrip(11, 0) = "Notes"
        dbTrip(11, 1) = "Notes"
        dbTrip(11, 2) = "2000"
        dbTrip(12, 0) = "Other1"
        dbTrip(12, 1) = "Other1"
        dbTrip(12, 2) = "10"
        dbTrip(13, 0) = "Other2"
        dbTrip(13, 1) = "Other2"
        dbTrip(13, 2) = "10"
        dbTrip(14, 0) = "Other3"
        dbTrip(14, 1) = "Other3"
        dbTrip(14, 2) = "10"
        dbTrip(15, 0) = "Other4"
        dbTrip(15, 1) = "Other4"
        dbTrip(15, 2) = "10"
        dbTrip(16, 0) = "Other5"
        dbTrip(16, 1) = "Other5"
        dbTrip(16, 2) = "10"
        dbTrip(17, 0) = "Other6"
        dbTrip(17, 1) = "Other6"
        dbTrip(17, 2) = "10"

        ' Service Data fields
        dbSDat(0, 0) = "14"
        ' The service data rows follow save_service's columns, with the Key row first.
        dbSDat(0, 1) = "14"
        dbSDat(0, 2) = "14" ' field entry count
        dbSDat(1, 0) = "Key"
        dbSDat(1, 1) = "Key"
        dbSDat(1, 2) = "100" ' field keep, field, length
        dbSDat(2, 0) = "Service / Expense"
        dbSDat(2, 1) = "Service"
        dbSDat(2, 2) = "100"
        dbSDat(3, 0) = "Date"
        dbSDat(3, 1) = "Date"
        dbSDat(3, 2) = "20"
        dbSDat(4, 0) = "Odometer"
        dbSDat(4, 1) = "Odometer"
        dbSDat(4, 2) = "10"
        dbSDat(5, 0) = "Warranty"
        dbSDat(5, 1) = "Warranty"
        dbSDat(5, 2) = "10"
        ' Label and column differ here: the label is "Total" but the column is Cost. Column 0 is
        ' what users see, and column 1 is what goes into SQL.
        dbSDat(6, 0) = "Total"
        dbSDat(6, 1) = "Cost"
        dbSDat(6, 2) = "10"
        dbSDat(7, 0) = "Parts"
        dbSDat(7, 1) = "Parts"
        dbSDat(7, 2) = "10"
        dbSDat(8, 0) = "Labor"
        dbSDat(8, 1) = "Labor"
        dbSDat(8, 2) = "10"
        dbSDat(9, 0) = "Tax"
        dbSDat(9, 1) = "Tax"
        dbSDat(9, 2) = "10"
        dbSDat(10, 0) = "Category"
        dbSDat(10, 1) = "Category"
        dbSDat(10, 2) = "100"
        dbSDat(11, 0) = "Vendor"
        dbSDat(11, 1) = "Vendor"
        dbSDat(11, 2) = "100"
        dbSDat(12, 0) = "Payment Type"
        dbSDat(12, 1) = "PmtType"
        dbSDat(12, 2) = "100"
        dbSDat(13, 0) = "Description"
        dbSDat(13, 1) = "Desc"
        dbSDat(13, 2) = "2000"
        dbSDat(14, 0) = "Notes"
        dbSDat(14, 1) = "Notes"
        dbSDat(14, 2) = "2000"
        dbSDat(15, 0) = "Other1"
        dbSDat(15, 1) = "Other1"
        dbSDat(15, 2) = "10"
        dbSDat(16, 0) = "Other2"
        dbSDat(16, 1) = "Other2"
        dbSDat(16, 2) = "10"
        dbSDat(17, 0) = "Other3"
        dbSDat(17, 1) = "Other3"
        dbSDat(17, 2) = "10"
        dbSDat(18, 0) = "Other4"
        dbSDat(18, 1) = "Other4"
        dbSDat(18, 2) = "10"
        dbSDat(19, 0) = "Other5"
        dbSDat(19, 1) = "Other5"
        dbSDat(19, 2) = "10"
        dbSDat(20, 0) = "Other6"
        dbSDat(20, 1) = "Other6"
        dbSDat(20, 2) = "10"

        ' Memo fields
        dbMemo(0, 0) = "2"
        ' Title is the field save_memo uses to find a memo on update.
        dbMemo(0, 1) = "2"
        dbMemo(0, 2) = "2" ' field entry count
        dbMemo(1, 0) = "Memo Title"
        dbMemo(1, 1) = "Title"
        dbMemo(1, 2) = "100" ' field keep, title, length
        dbMemo(2, 0) = "Memo Text"
        dbMemo(2, 1) = "Notes"
        dbMemo(2, 2) = "2000"
        dbMemo(3, 0) = "Other1"
        dbMemo(3, 1) = "Other1"
        dbMemo(3, 2) = "10"
        dbMemo(4, 0) = "Other2"
        dbMemo(4, 1) = "Other2"
        dbMemo(4, 2) = "10"
        dbMemo(5, 0) = "Other3"
        dbMemo(5, 1) = "Other3"
        dbMemo(5, 2) = "10"
        dbMemo(6, 0) = "Other4"
        dbMemo(6, 1) = "Other4"
        dbMemo(6, 2) = "10"
        dbMemo(7, 0) = "Other5"
        dbMemo(7, 1) = "Other5"
        dbMemo(7, 2) = "10"
        dbMemo(8, 0) = "Other6"
        dbMemo(8, 1) = "Other6"
        dbMemo(8, 2) = "10"

        ' Oil Grade
        dbOil(0, 0) = "1"
        ' Single-item lists (oil, fuel grade, payment, category, why) share one layout: a
        ' descriptive label in column 0, the column name "Key" in column 1, and three
        ' placeholders.
        dbOil(0, 1) = "1"
        dbOil(0, 2) = "1"
        dbOil(1, 0) = "Oil Grade"
        dbOil(1, 1) = "Key"
        dbOil(1, 2) = "100"
        dbOil(2, 0) = "Other1"
        dbOil(2, 1) = "Other1"
        dbOil(2, 2) = "10"
        dbOil(3, 0) = "Other2"
        dbOil(3, 1) = "Other2"
        dbOil(3, 2) = "10"
        dbOil(4, 0) = "Other3"
        dbOil(4, 1) = "Other3"
        dbOil(4, 2) = "10"

        ' Fuel Type
        dbFTyp(0, 0) = "1"
        ' Fuel grade list, with the same one-field layout as oil grade.
        dbFTyp(0, 1) = "1"
        dbFTyp(0, 2) = "1"
        dbFTyp(1, 0) = "Fuel Grade"
        dbFTyp(1, 1) = "Key"
        dbFTyp(1, 2) = "100"
        dbFTyp(2, 0) = "Other1"
        dbFTyp(2, 1) = "Other1"
        dbFTyp(2, 2) = "10"
        dbFTyp(3, 0) = "Other2"
        dbFTyp(3, 1) = "Other2"
        dbFTyp(3, 2) = "10"
        dbFTyp(4, 0) = "Other3"
        dbFTyp(4, 1) = "Other3"
        dbFTyp(4, 2) = "10"

        ' Payment Type
        dbPmt(0, 0) = "1"
        ' Payment type list, with the same one-field layout.
        dbPmt(0, 1) = "1"
        dbPmt(0, 2) = "1"
        dbPmt(1, 0) = "Payment Type"
        dbPmt(1, 1) = "Key"
        dbPmt(1, 2) = "100"
        dbPmt(2, 0) = "Other1"
        dbPmt(2, 1) = "Other1"
        dbPmt(2, 2) = "10"
        dbPmt(3, 0) = "Other2"
        dbPmt(3, 1) = "Other2"
        dbPmt(3, 2) = "10"
        dbPmt(4, 0) = "Other3"
        dbPmt(4, 1) = "Other3"
        dbPmt(4, 2) = "10"

        ' Category
        ' Category
        dbCat(0, 0) = "1"
        ' Category list, with the same one-field layout.
        dbCat(0, 1) = "1"
        dbCat(0, 2) = "1"
        dbCat(1, 0) = "Category"
        dbCat(1, 1) = "Key"
        dbCat(1, 2) = "100"
        dbCat(2, 0) = "Other1"
        dbCat(2, 1) = "Other1"
        dbCat(2, 2) = "10"
        dbCat(3, 0) = "Other2"
        dbCat(3, 1) = "Other2"
        dbCat(3, 2) = "10"
        dbCat(4, 0) = "Other3"
        dbCat(4, 1) = "Other3"
        dbCat(4, 2) = "10"

        ' Trip Why
        dbWhy(0, 0) = "1"
        ' Trip reason list, with the same one-field layout.
        dbWhy(0, 1) = "1"
        dbWhy(0, 2) = "1"
        dbWhy(1, 0) = "Why"
        dbWhy(1, 1) = "Key"
        dbWhy(1, 2) = "100"
        dbWhy(2, 0) = "Other1"
        dbWhy(2, 1) = "Other1"
        dbWhy(2, 2) = "10"
        dbWhy(3, 0) = "Other2"
        dbWhy(3, 1) = "Other2"
        dbWhy(3, 2) = "10"
        dbWhy(4, 0) = "Other3"
        dbWhy(4, 1) = "Other3"
        dbWhy(4, 2) = "10"

        ' Vendor fields
        dbVend(0, 0) = "4"
        ' Vendor, destination and "for" lists share a four-field layout: Key, Phone, Address and
        ' Notes. Address allows 500 and Notes 2000.
        dbVend(0, 1) = "4"
        dbVend(0, 2) = "4" ' field entry count
        dbVend(1, 0) = "Vendor"
        dbVend(1, 1) = "Key"
        dbVend(1, 2) = "100" ' field keep, field, length
        dbVend(2, 0) = "Phone"
        dbVend(2, 1) = "Phone"
        dbVend(2, 2) = "20"
        dbVend(3, 0) = "Address"
        dbVend(3, 1) = "Address"
        dbVend(3, 2) = "500"
        dbVend(4, 0) = "Notes"
        dbVend(4, 1) = "Notes"
        dbVend(4, 2) = "2000"
        dbVend(5, 0) = "Other1"
        dbVend(5, 1) = "Other1"
        dbVend(5, 2) = "10"
        dbVend(6, 0) = "Other2"
        dbVend(6, 1) = "Other2"
        dbVend(6, 2) = "10"
        dbVend(7, 0) = "Other3"
        dbVend(7, 1) = "Other3"
        dbVend(7, 2) = "10"
        dbVend(8, 0) = "Other4"
        dbVend(8, 1) = "Other4"
        dbVend(8, 2) = "10"
        dbVend(9, 0) = "Other5"
        dbVend(9, 1) = "Other5"
        dbVend(9, 2) = "10"
        dbVend(10, 0) = "Other6"
        dbVend(10, 1) = "Other6"
        dbVend(10, 2) = "10"

        ' Destination fields
        dbDest(0, 0) = "4"
        ' The destination layout matches the vendor layout row for row; only the label in row 1
        ' differs.
        dbDest(0, 1) = "4"
        dbDest(0, 2) = "4" ' field entry count
        dbDest(1, 0) = "Destination"
        dbDest(1, 1) = "Key"
        dbDest(1, 2) = "100" ' field keep, field, length
        dbDest(2, 0) = "Phone"
        dbDest(2, 1) = "Phone"
        dbDest(2, 2) = "20"
        dbDest(3, 0) = "Address"
        dbDest(3, 1) = "Address"
        dbDest(3, 2) = "500"
        dbDest(4, 0) = "Notes"
        dbDest(4, 1) = "Notes"
        dbDest(4, 2) = "2000"
        dbDest(5, 0) = "Other1"
        dbDest(5, 1) = "Other1"
        dbDest(5, 2) = "10"
        dbDest(6, 0) = "Other2"
        dbDest(6, 1) = "Other2"
        dbDest(6, 2) = "10"
        dbDest(7, 0) = "Other3"
        dbDest(7, 1) = "Other3"
        dbDest(7, 2) = "10"
        dbDest(8, 0) = "Other4"
        dbDest(8, 1) = "Other4"
        dbDest(8, 2) = "10"
        dbDest(9, 0) = "Other5"
        dbDest(9, 1) = "Other5"
        dbDest(9, 2) = "10"
        dbDest(10, 0) = "Other6"
        dbDest(10, 1) = "Other6"
        dbDest(10, 2) = "10"

        ' For fields
        dbFor(0, 0) = "4"
        ' The "for" layout matches the vendor layout row for row; only the label in row 1 differs.
        dbFor(0, 1) = "4"
        dbFor(0, 2) = "4" ' field entry count
        dbFor(1, 0) = "For"
        dbFor(1, 1) = "Key"
        dbFor(1, 2) = "100" ' field keep, field, length
        dbFor(2, 0) = "Phone"
        dbFor(2, 1) = "Phone"
        dbFor(2, 2) = "20"
        dbFor(3, 0) = "Address"
        dbFor(3, 1) = "Address"
        dbFor(3, 2) = "500"
        dbFor(4, 0) = "Notes"
        dbFor(4, 1) = "Notes"
        dbFor(4, 2) = "2000"
        dbFor(5, 0) = "Other1"
        dbFor(5, 1) = "Other1"
        dbFor(5, 2) = "10"
        dbFor(6, 0) = "Other2"
        dbFor(6, 1) = "Other2"
        dbFor(6, 2) = "10"
        dbFor(7, 0) = "Other3"
        dbFor(7, 1) = "Other3"
        dbFor(7, 2) = "10"
        dbFor(8, 0) = "Other4"
        dbFor(8, 1) = "Other4"
        dbFor(8, 2) = "10"
        dbFor(9, 0) = "Other5"
        dbFor(9, 1) = "Other5"
        dbFor(9, 2) = "10"
        dbFor(10, 0) = "Other6"
        dbFor(10, 1) = "Other6"
        dbFor(10, 2) = "10"

        ' Service / Expense Type Fields
        dbSTyp(0, 0) = "8"
        ' Service type rows list the repeat settings under their raw column names as labels, and
        ' FromLast allows 30 characters.
        dbSTyp(0, 1) = "8"
        dbSTyp(0, 2) = "8" ' field entry count
        dbSTyp(1, 0) = "Service / Expense"
        dbSTyp(1, 1) = "Key"
        dbSTyp(1, 2) = "100" ' field keep, field, length
        dbSTyp(2, 0) = "RepeatDistOn"
        dbSTyp(2, 1) = "RepeatDistOn"
        dbSTyp(2, 2) = "10"
        dbSTyp(3, 0) = "RepeatDist"
        dbSTyp(3, 1) = "RepeatDist"
        dbSTyp(3, 2) = "10"
        dbSTyp(4, 0) = "RepeatTimeOn"
        dbSTyp(4, 1) = "RepeatTimeOn"
        dbSTyp(4, 2) = "10"
        dbSTyp(5, 0) = "RepeatTime"
        dbSTyp(5, 1) = "RepeatTime"
        dbSTyp(5, 2) = "10"
        dbSTyp(6, 0) = "RepeatUnits"
        dbSTyp(6, 1) = "RepeatUnits"
        dbSTyp(6, 2) = "10"
        dbSTyp(7, 0) = "FromLast"
        dbSTyp(7, 1) = "FromLast"
        dbSTyp(7, 2) = "30"
        dbSTyp(8, 0) = "Notes"
        dbSTyp(8, 1) = "Notes"
        dbSTyp(8, 2) = "2000"
        dbSTyp(9, 0) = "Other1"
        dbSTyp(9, 1) = "Other1"
        dbSTyp(9, 2) = "10"
        dbSTyp(10, 0) = "Other2"
        dbSTyp(10, 1) = "Other2"
        dbSTyp(10, 2) = "10"
        dbSTyp(11, 0) = "Other3"
        dbSTyp(11, 1) = "Other3"
        dbSTyp(11, 2) = "10"
        dbSTyp(12, 0) = "Other4"
        dbSTyp(12, 1) = "Other4"
        dbSTyp(12, 2) = "10"
        dbSTyp(13, 0) = "Other5"
        dbSTyp(13, 1) = "Other5"
        dbSTyp(13, 2) = "10"
        dbSTyp(14, 0) = "Other6"
        dbSTyp(14, 1) = "Other6"
        dbSTyp(14, 2) = "10"

        ' Service / Expense Veh Fields
        dbSVeh(0, 0) = "8"
        ' Per-vehicle service rows repeat the service type layout, with the same eight fields and
        ' lengths.
        dbSVeh(0, 1) = "8"
        dbSVeh(0, 2) = "8" ' field entry count
        dbSVeh(1, 0) = "Service / Expense"
        dbSVeh(1, 1) = "Key"
        dbSVeh(1, 2) = "100" ' field keep, field, length
        dbSVeh(2, 0) = "RepeatDistOn"
        dbSVeh(2, 1) = "RepeatDistOn"
        dbSVeh(2, 2) = "10"
        dbSVeh(3, 0) = "RepeatDist"
        dbSVeh(3, 1) = "RepeatDist"
        dbSVeh(3, 2) = "10"
        dbSVeh(4, 0) = "RepeatTimeOn"
        dbSVeh(4, 1) = "RepeatTimeOn"
        dbSVeh(4, 2) = "10"
        dbSVeh(5, 0) = "RepeatTime"
        dbSVeh(5, 1) = "RepeatTime"
        dbSVeh(5, 2) = "10"
        dbSVeh(6, 0) = "RepeatUnits"
        dbSVeh(6, 1) = "RepeatUnits"
        dbSVeh(6, 2) = "10"
        dbSVeh(7, 0) = "FromLast"
        dbSVeh(7, 1) = "FromLast"
        dbSVeh(7, 2) = "30"
        dbSVeh(8, 0) = "Notes"
        dbSVeh(8, 1) = "Notes"
        dbSVeh(8, 2) = "2000"
        dbSVeh(9, 0) = "Other1"
        dbSVeh(9, 1) = "Other1"
        dbSVeh(9, 2) = "10"
        dbSVeh(10, 0) = "Other2"
        dbSVeh(10, 1) = "Other2"
        dbSVeh(10, 2) = "10"
        dbSVeh(11, 0) = "Other3"
        dbSVeh(11, 1) = "Other3"
        dbSVeh(11, 2) = "10"
        dbSVeh(12, 0) = "Other4"
        dbSVeh(12, 1) = "Other4"
        dbSVeh(12, 2) = "10"
        dbSVeh(13, 0) = "Other5"
        dbSVeh(13, 1) = "Other5"
        dbSVeh(13, 2) = "10"
        dbSVeh(14, 0) = "Other6"
        dbSVeh(14, 1) = "Other6"
        dbSVeh(14, 2) = "10"

        ' Reminders 4
        dbSRem(0, 0) = "4"
        ' The reminder definition has four fields, and its first column is MasterKey.
        dbSRem(0, 1) = "4"
        dbSRem(0, 2) = "4" ' field entry count
        dbSRem(1, 0) = "MasterKey"
        dbSRem(1, 1) = "MasterKey"
        dbSRem(1, 2) = "100" ' field keep, field, length
        dbSRem(2, 0) = "Service"
        dbSRem(2, 1) = "Service"
        dbSRem(2, 2) = "100"
        dbSRem(3, 0) = "Date"
        dbSRem(3, 1) = "Date"
        dbSRem(3, 2) = "10"
        dbSRem(4, 0) = "Odometer"
        dbSRem(4, 1) = "Odometer"
        dbSRem(4, 2) = "10"
        dbSRem(5, 0) = "Other1"
        dbSRem(5, 1) = "Other1"
        dbSRem(5, 2) = "10"
        dbSRem(6, 0) = "Other2"
        dbSRem(6, 1) = "Other2"
        dbSRem(6, 2) = "10"
        dbSRem(7, 0) = "Other3"
        dbSRem(7, 1) = "Other3"
        dbSRem(7, 2) = "10"
        dbSRem(8, 0) = "Other4"
        dbSRem(8, 1) = "Other4"
        dbSRem(8, 2) = "10"
        dbSRem(9, 0) = "Other5"
        dbSRem(9, 1) = "Other5"
        dbSRem(9, 2) = "10"
        dbSRem(10, 0) = "Other6"
        dbSRem(10, 1) = "Other6"
        dbSRem(10, 2) = "10"

    End Function

    ''' <summary>
    ''' Removes "*" and "'" characters and lowercases the rest, keeping spaces and other
    ''' punctuation. For example, "Tire's *Shop*" becomes "tires shop". Two titles that differ only
    ''' in case or in those two characters therefore get the same key.
    ''' </summary>
    Function CreateKey(ByRef title As String) As String
        ' removes special chars and converts to lower case
        CreateKey = LCase(Replace(Replace(title, "*", "", , , CompareMethod.Text), "'", "", , , CompareMethod.Text))
    End Function

End Module
