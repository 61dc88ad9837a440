Imports AutoFilePlus

Public Class MasterListTests
    ' Edit > Master Lists: a vehicle (added, then edited), a payment type (short list) and a vendor
    ' (long list) are added and deleted, and MainForm's lists follow each time the dialog closes.
    <Fact>
    Public Sub MasterListsAddAndDeleteAVehicleAPaymentTypeAndAVendor()
        Dim f As MainForm = Ui.Main()
        Ui.Run(Sub()
                   Lists(f, Sub(m)
                                Assert.True(m.cmdClose.Bottom <= m.ClientSize.Height, "OK cut off")
                                NewVehicle(m, "Test Van")
                                ' A second vehicle of that name is refused, and the name lookup closed.
                                Dim open As Integer = con.Readers.Count
                                NewVehicle(m, "Test Van")
                                Assert.StartsWith("This vehicle name already exists.", Ui.Messages.Last())
                                Assert.Equal(open, con.Readers.Count)
                                m.cmdCancel.PerformClick()
                                ' An edit keeps the fuel grade it is saved with.
                                m.lstMasterItems.SelectedItem = "Test Van"
                                m.menuEdit.PerformClick()
                                m.cboFuel.Text = "Regular"
                                m.txtVModel.Text = "Minivan"
                                m.cmdSave.PerformClick()
                                m.cboMasterList.SelectedIndex = 4
                                m.menuNew.PerformClick()
                                m.txtMaster1.Text = "Test Voucher"
                                m.cmdSave.PerformClick()
                                m.cboMasterList.SelectedIndex = 3
                                m.menuNew.PerformClick()
                                m.txtName.Text = "Test Garage"
                                m.txtPhone.Text = "555-0199"
                                m.cmdSave.PerformClick()
                            End Sub)
                   Assert.Contains("Test Van", Items(f.cboVehicles))
                   Assert.Equal("Regular|Minivan", Value("SELECT Fuel || '|' || Model FROM AutoFileVeh WHERE Name=?", "Test Van"))
                   Assert.Contains("Test Voucher", Items(f.cboFuelPmtType))
                   Assert.Contains("Test Garage", Items(f.cboServiceVend))
                   Assert.Equal("555-0199", Value("SELECT Phone FROM AutoFileVend WHERE MasterItem=?", "Test Garage"))
                   Lists(f, Sub(m)
                                ' No to the second prompt keeps the vehicle, and the list still loads
                                ' the entry picked next.
                                m.cboMasterList.SelectedIndex = 0
                                m.lstMasterItems.SelectedItem = "Test Van"
                                Ui.Answers.Enqueue("Yes")
                                Ui.Answers.Enqueue("No")
                                m.menuDelete.PerformClick()
                                Assert.Contains("Test Van", m.lstMasterItems.Items.Cast(Of String)())
                                m.lstMasterItems.SelectedItem = "Family Sedan"
                                Assert.Equal("Family Sedan", m.txtVName.Text)
                                Delete(m, 0, "Test Van")
                                Delete(m, 4, "Test Voucher")
                                Delete(m, 3, "Test Garage")
                            End Sub)
                   Assert.DoesNotContain("Test Van", Items(f.cboVehicles))
                   Assert.DoesNotContain("Test Voucher", Items(f.cboFuelPmtType))
                   Assert.DoesNotContain("Test Garage", Items(f.cboServiceVend))
               End Sub)
    End Sub

    ' Customize Services saves a vehicle's own interval under its VehID with status 8 (0 on a
    ' "Win" install) and deletes one; a service saved for the vehicle then takes that interval for
    ' its reminder, and deleting the vehicle removes its records.
    <Fact>
    Public Sub CustomServicesIntervalIsSavedUsedAndRemovedWithItsVehicle()
        Dim f As MainForm = Ui.Main()
        Ui.Run(Sub()
                   Dim id As String = "", was As String = InstallType
                   Lists(f, Sub(m)
                                NewVehicle(m, "Test Wagon")
                                m.lstMasterItems.SelectedItem = "Test Wagon"
                                id = m.txtVehID.Text
                                ' Rows of another vehicle whose ID begins with this one's.
                                Value("INSERT INTO AutoFileSVeh ([Key]) VALUES (?)", id & "0~Brakes")
                                Value("INSERT INTO AutoFileSRem ([Key]) VALUES (?)", id & "0~000000")
                                Value("INSERT INTO AutoFileFuel ([Key]) VALUES (?)", id & "0-9999999.920250101")
                                Modal.Drive(Of frmCustomServices)(Sub() m.Command1.PerformClick(),
                                    Sub(c)
                                        Assert.Equal("Test Wagon", c.cboMasterList.Text)
                                        Interval(c, "Oil Change", "1234")
                                        InstallType = "Win"
                                        Interval(c, "Tire Rotation", "500")
                                        InstallType = was
                                        Assert.Equal(0, CInt(Value("SELECT REC_STATUS FROM AutoFileSVeh WHERE [Key]=?", id & "~Tire Rotation")))
                                        c.lstMasterItems.SelectedItem = "Tire Rotation"
                                        Ui.Answers.Enqueue("Yes")
                                        c.cmdDelete.PerformClick()
                                        Assert.Equal("Oil Change", String.Join(",", c.lstMasterItems.Items.Cast(Of Object)))
                                    End Sub)
                            End Sub)
                   Assert.Equal(8, CInt(Value("SELECT REC_STATUS FROM AutoFileSVeh WHERE [Key]=?", id & "~Oil Change")))
                   f.cboVehicles.SelectedItem = "Test Wagon"
                   f.cmdService.PerformClick()
                   f.cmdAdd.PerformClick()
                   f.cboService.Text = "Oil Change"
                   f.txtServOdo.Text = "1000"
                   f.cmdNewSave.PerformClick()
                   Assert.Equal(2234, CInt(Value("SELECT Odometer FROM AutoFileSRem WHERE [Key] LIKE ?", id & "~%")))
                   Lists(f, Sub(m) Delete(m, 0, "Test Wagon"))
                   For Each t As String In {"Fuel", "SRem", "SVeh"}
                       Assert.Equal(1, CInt(Value("SELECT COUNT(*) FROM AutoFile" & t & " WHERE REC_STATUS<>2 AND [Key] LIKE ?", id & "0%")))
                       Value("DELETE FROM AutoFile" & t & " WHERE [Key] LIKE ?", id & "0%")
                   Next
                   For Each t As String In {"SDat", "SRem", "SVeh"}
                       Assert.Equal(0, CInt(Value("SELECT COUNT(*) FROM AutoFile" & t & " WHERE REC_STATUS<>2 AND [Key] LIKE ?", id & "%")))
                   Next
                   f.cmdFuel.PerformClick()
               End Sub)
    End Sub

    Private Sub Lists(ByVal f As MainForm, ByVal work As Action(Of frmEditMaster))
        Modal.Drive(Of frmEditMaster)(Sub() f.mnuEditMaster.PerformClick(), work)
    End Sub

    Private Sub NewVehicle(ByVal m As frmEditMaster, ByVal name As String)
        m.cboMasterList.SelectedIndex = 0
        m.menuNew.PerformClick()
        m.txtVName.Text = name
        m.txtVOdo.Text = "900"
        m.cmdSave.PerformClick()
    End Sub

    Private Sub Delete(ByVal m As frmEditMaster, ByVal list As Integer, ByVal item As String)
        m.cboMasterList.SelectedIndex = list
        m.lstMasterItems.SelectedItem = item
        Ui.Answers.Enqueue("Yes")
        Ui.Answers.Enqueue("Yes")
        m.menuDelete.PerformClick()
        Ui.Answers.Clear()
    End Sub

    Private Sub Interval(ByVal c As frmCustomServices, ByVal service As String, ByVal dist As String)
        c.cmdNew.PerformClick()
        c.cboService.Text = service
        c.txtService(3).Text = dist
        c.cmdSave.PerformClick()
    End Sub

    Private Function Items(ByVal c As ComboBox) As List(Of String)
        Return c.Items.Cast(Of Object)().Select(Function(x) x.ToString()).ToList()
    End Function
End Class

''' <summary>Test helpers shared by these test files.</summary>
Friend Module Modal
    ''' <summary>
    ''' Opens a modal form through the program's own call (open) and runs work on it from inside
    ''' the form's message loop, where Ui's timer answers the message boxes work brings up; then
    ''' closes the form if work left it open. The program's error box (ShowError) fails the test.
    ''' </summary>
    Sub Drive(Of T As Form)(ByVal open As Action, ByVal work As Action(Of T))
        Dim name As String = GetType(T).Name, err As Exception = Nothing, seen As Integer = Ui.Messages.Count
        Ui.Handlers(name) = Sub(d)
                                Ui.Handlers.Remove(name)
                                d.BeginInvoke(New Action(Sub()
                                                             Try
                                                                 work(CType(d, T))
                                                             Catch ex As Exception
                                                                 err = ex
                                                             End Try
                                                             If d.Visible Then d.Close()
                                                         End Sub))
                            End Sub
        open()
        Ui.Handlers.Remove(name)
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
        Assert.DoesNotContain(Ui.Messages.Skip(seen), Function(m) m.StartsWith("Error in:"))
    End Sub

    ''' <summary>The first value sql gives, with arg for its ?, read on the program's connection.</summary>
    Function Value(ByVal sql As String, ByVal arg As Object) As Object
        Using c As New Mono.Data.Sqlite.SqliteCommand(sql, con.Db)
            c.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter With {.Value = arg})
            Return c.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' The older version's .cdb set in dir (AutoFileMain.cdb and a file a table): the vehicle Test
    ''' Old Car and its fuel record; the other tables are empty.
    ''' </summary>
    Sub WriteOldVersionData(ByVal dir As String)
        For Each t As String In {"Main", "Prefs", "Trip", "SDat", "SRem", "Memo", "STyp", "SVeh", "Oil", "FTyp", "Pmt", "Cat", "Why", "Vend", "For", "Dest"}
            IO.File.WriteAllText(IO.Path.Combine(dir, "AutoFile" & t & ".cdb"), "")
        Next
        IO.File.WriteAllText(IO.Path.Combine(dir, "AutoFileVeh.cdb"), "0000000001,0x0008,""Test Old Car"",""20240101120000p"",""2010"",""Honda"",""Civic"",5000,""VIN1"",""PL8"",""Regular"",""5W-30"",""All-season"",""Old notes"",""Ins"",""x""" & vbCrLf)
        IO.File.WriteAllText(IO.Path.Combine(dir, "AutoFileFuel.cdb"), "0000000001,0x0008,""20240101120000p-9994999.920240315"",""20240315"",5000,250,1,9.5,30.4,3.2,"""",""Regular"",""Corner Gas"",""Cash"",""Commute"",""Personal"",""Old fuel"",""x""" & vbCrLf)
    End Sub
End Module
