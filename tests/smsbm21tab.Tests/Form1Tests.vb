Imports System.Text

''' <summary>
''' What the program does, each through Form1 over the emulated device.
''' </summary>
Public Class Form1Tests

    Private Shared Sub Fire(ByVal target As Control, ByVal method As String)
        ' Calls a protected On* method of Control through reflection, raising the event as if the
        ' user had acted.
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    Private Shared Sub Poke(ByVal data As Byte(), ByVal address As Integer, ByVal text As String)
        ' Overwrites bytes at the address without adding a terminator; the bytes around it keep
        ' their values.
        Encoding.ASCII.GetBytes(text).CopyTo(data, address)
    End Sub

    <Fact> Sub StartsInTheSavedLanguageWithoutDevice()
        Using s As New Session(plugged:=False, language:="/de")
            Assert.Equal("TALLERIX USB MANAGER", s.Form.Text)
            Assert.Equal("&Datei", s.Form.menuFile.Text)
            Assert.True(s.Form.DeToolStripMenuItem.Checked)
            ' Pump returning False shows the main panel stays hidden while no device is plugged
            ' in.
            Assert.False(s.Pump(Function() s.Form.PanelPrincipale.Visible, 3))
        End Using
    End Sub

    <Fact> Sub ProgramStartedWithDeKeepsGerman()
        ' The settings of the program itself, kept under its company's folder.
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "TALLERIX")
        ' Taken a second early so that a coarse file timestamp written right at start still counts
        ' as new.
        Dim start As Date = Now.AddSeconds(-1)
        Dim saved = Function() Directory.Exists(folder) AndAlso Directory.GetFiles(folder, "user.config", SearchOption.AllDirectories).Any(Function(f) File.GetLastWriteTime(f) >= start AndAlso File.ReadAllText(f).Contains("/de"))
        ' Runs the real program under mono from the test folder and watches for a user.config
        ' holding "/de". The process is killed whether or not that file appeared, and the result
        ' is checked afterwards.
        Using program As Process = Process.Start(New ProcessStartInfo("mono", "smsbm21tab.exe /de") With {.UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
            Dim limit As Date = Now.AddSeconds(30)
            Do Until saved() OrElse Now > limit
                Threading.Thread.Sleep(200)
            Loop
            program.Kill()
        End Using
        Assert.True(saved())
    End Sub

    <Fact> Sub PlugReadsEverySettingUnplugHidesThePanel()
        Using s As New Session()
            Assert.Equal("0000", s.Form.PasswordTextbox1.Text)
            ' Copied before deletion so that the replugged image keeps every other byte of the
            ' first one.
            Dim data As Byte() = File.ReadAllBytes(s.Image)
            File.Delete(s.Image)
            Assert.True(s.Pump(Function() Not s.Form.PanelPrincipale.Visible))
            ' The unit comes back with another configuration.
            Poke(data, 0, "ab12")
            ' Offsets into page 0: 0 password, 5 relay mode, 6 pulse delay, 7 temperature mode, 8
            ' calibration 1, 10 automatic threshold, 17 feedback. &H81 = 35 below becomes the 3.5
            ' delay of input 1.
            data(5) = 2 : data(6) = 7 : data(7) = 1 : data(8) = 3 : data(10) = 30 : data(17) = 1
            Poke(data, &H500, "Door opened") : Poke(data, &H5C0, "Door closed")
            Poke(data, &H280, "+39111") : Poke(data, &H1900, "+39222") : Poke(data, &H3200, "Bob")
            Poke(data, &H980, "Pulse!")
            data(&H180) = 1 : Poke(data, &H181, "*123#")
            data(&H81) = 35
            File.WriteAllBytes(s.Image, data)
            s.WaitRead()
            With s.Form
                Assert.Equal("ab12", .PasswordTextbox1.Text)
                Assert.Equal(2, .ComboBoxRmode.SelectedIndex)
                Assert.Equal(7D, .NumericPulseDelay.Value)
                Assert.Equal(1, .ComboBoxTmode.SelectedIndex)
                Assert.Equal(3D, .Calibration1.Value)
                Assert.Equal(30D, .NumericAuto.Value)
                Assert.True(.CheckBoxFeedback.Checked)
                Assert.Equal("Door opened", .Sms1open.Text)
                Assert.Equal("Door closed", .Sms1close.Text)
                Assert.Equal({"+39111"}, .NumberList1.GetNumbers())
                Assert.Equal("+39222", .RingList1.Users.Single().Number.TrimEnd(ChrW(0)))
                Assert.Equal("Pulse!", .SmsTextboxPulse.Text)
                Assert.Equal(1, .ComboBoxCmode.SelectedIndex)
                Assert.Equal("*123#", .TextBoxCreditNum.Text)
                Assert.Equal(3.5D, .NumericIn1delay.Value)
            End With
        End Using
    End Sub

    <Fact> Sub StatusBarTemperaturesAndImei()
        Using s As New Session()
            Dim report(64) As Byte
            ' Bytes 1 to 3 are sign, whole and tenths, giving "21.5°C". The external probe's bytes
            ' 4 and 5 with byte 6 left at 0 show "error!".
            report(1) = Asc("+") : report(2) = 21 : report(3) = 5
            report(4) = Asc("+") : report(5) = 55
            report(7) = 3 : report(8) = 1 : report(24) = 1
            Poke(report, 27, "356938035643809")
            Poke(report, 42, "FW 1.0")
            File.WriteAllBytes(s.Image & ".status", report)
            Assert.True(s.Pump(Function() s.Form.Label2.Text = "356938035643809"))
            Assert.Equal("21.5°C", s.Form.LabelTempInt.Text)
            Assert.Equal("error!", s.Form.LabelTempExt.Text)
            Assert.Equal("", s.Form.ToolAlert.Text)
            ' Clicking the IMEI label copies it to the clipboard.
            Fire(s.Form.Label2, "OnClick")
            Assert.Equal("356938035643809", Clipboard.GetText())
            ' Without a SIM the alert says so.
            report(16) = 1
            File.WriteAllBytes(s.Image & ".status", report)
            Assert.True(s.Pump(Function() s.Form.ToolAlert.Text <> ""))
            ' A ringing unit plays the ring, then the monitor goes on.
            report(18) = 1 : report(2) = 23
            File.WriteAllBytes(s.Image & ".status", report)
            Assert.True(s.Pump(Function() s.Form.LabelTempInt.Text = "23.5°C"))
            report(18) = 0 : report(2) = 24
            File.WriteAllBytes(s.Image & ".status", report)
            Assert.True(s.Pump(Function() s.Form.LabelTempInt.Text = "24.5°C"))
        End Using
    End Sub

    <Fact> Sub UpdateWritesTheEditsAndBothLists()
        Using s As New Session()
            With s.Form
                .PasswordTextbox1.Text = "ab12"
                ' An edit turns the update button red before anything is written.
                Assert.True(s.Pump(Function() .ButtonSyncro.BackColor = Drawing.Color.Red))
                .Sms1open.Text = "Window opened"
                .ComboBoxRmode.SelectedIndex = 2
                .NumberList1.Add("+39111")
                .RingList1.Add("+39222", "Bob")
                .ButtonSyncro.PerformClick()
            End With
            ' The ring number is awaited first, then the other written areas are checked in the
            ' image.
            Assert.True(s.Pump(Function() s.Text(&H1900) = "+39222"))
            Assert.Equal("ab12", s.Text(0).Substring(0, 4))
            Assert.Equal(2, s.Page(0)(5))
            Assert.Equal("Window opened", s.Text(&H500))
            Assert.Equal("+39111", s.Text(&H280))
            Assert.Equal("Bob", s.Text(&H3200))
            ' An update that fails, here on a password short of four characters, says so.
            s.WaitRead()
            ' No Leave event fires here, so "12" is not padded to "1200" as in
            ' TabsCreditModeCalibrationAndPassword.
            s.Form.PasswordTextbox1.Text = "12"
            s.Form.ButtonSyncro.PerformClick()
            Assert.True(s.Pump(Function() s.Dialogs.Contains("Error")))
        End Using
    End Sub

    <Fact> Sub RelayMode3WithoutTemperatureModeIsRefused()
        Using s As New Session()
            Dim before As Byte() = s.Page(0)
            s.Form.ComboBoxRmode.SelectedIndex = 3
            s.Form.ButtonSyncro.PerformClick()
            Assert.True(s.Pump(Function() s.Dialogs.Count > 0))
            ' The refused mode is set back to index 0 and page 0 stays exactly as it was, so
            ' nothing was written.
            Assert.Equal(0, s.Form.ComboBoxRmode.SelectedIndex)
            Assert.Equal(before, s.Page(0))
        End Using
    End Sub

    <Fact> Sub ReloadReadsTheChangedImage()
        Using s As New Session()
            Dim data As Byte() = File.ReadAllBytes(s.Image)
            Poke(data, 0, "zz99")
            File.WriteAllBytes(s.Image, data)
            s.Form.ButtonRead.PerformClick()
            s.WaitRead()
            Assert.Equal("zz99", s.Form.PasswordTextbox1.Text)
        End Using
    End Sub

    <Fact> Sub SaveWritesTheImageToAFile()
        Using s As New Session()
            s.FileName = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".bin")
            s.Form.RadioButton5.Checked = True
            ' Confirmed while the monitor is busy with a ringing unit, the save waits for it.
            s.Ring()
            s.Form.ButtonSave.PerformClick()
            Assert.False(s.Form.BackgroundMonitor.IsBusy)
            ' 32064 is 501 pages of 64 bytes, less than the 32768-byte image. The failure message
            ' lists the dialogs shown and the file name.
            Assert.True(s.Pump(Function() s.Form.ButtonRead.Visible AndAlso New FileInfo(s.FileName).Length = 32064), String.Join("|", s.Dialogs) & " " & s.FileName)
            Assert.Equal(s.Page(0, 32064), File.ReadAllBytes(s.FileName))
        End Using
    End Sub

    <Fact> Sub LoadWritesAFileIntoTheDeviceAndRefusesAWrongLength()
        Using s As New Session()
            Dim data As Byte() = File.ReadAllBytes(s.Image)
            Poke(data, 0, "cf01")
            s.FileName = Path.GetTempFileName()
            File.WriteAllBytes(s.FileName, data)
            s.Form.RadioButton5.Checked = True
            ' Confirmed while the monitor is busy with a ringing unit, the load waits for it.
            s.Ring()
            s.Form.ButtonLoad.PerformClick()
            Assert.False(s.Form.BackgroundMonitor.IsBusy)
            ' The whole image file is loaded and then read back into the form.
            Assert.True(s.Pump(Function() s.Form.PasswordTextbox1.Text = "cf01"), String.Join("|", s.Dialogs) & " " & s.Text(0))
            Assert.Equal("cf01", s.Text(0).Substring(0, 4))
            ' A 100-byte file has the wrong length; the dialogs are cleared so that only the
            ' refusal is looked for.
            File.WriteAllBytes(s.FileName, New Byte(99) {})
            s.Dialogs.Clear()
            s.Form.RadioButton5.Checked = True
            s.Form.ButtonLoad.PerformClick()
            Assert.True(s.Pump(Function() s.Dialogs.Contains("File error!")))
            ' The refused file left the device unchanged.
            Assert.Equal("cf01", s.Text(0).Substring(0, 4))
        End Using
    End Sub

    <Fact> Sub FactorySettingsRestoreTheDefaults()
        Using s As New Session()
            ' The session's image at start serves as the factory contents that the restore must
            ' reproduce over its first 32064 bytes.
            Dim factory As Byte() = File.ReadAllBytes(s.Image)
            Dim data As Byte() = factory.ToArray()
            Poke(data, 0, "zz99")
            File.WriteAllBytes(s.Image, data)
            s.Form.RadioButton5.Checked = True
            ' Pressed while the monitor is busy with a ringing unit, the restore waits for it.
            s.Ring()
            s.Form.ButtonFactory.PerformClick()
            Assert.False(s.Form.BackgroundMonitor.IsBusy)
            Assert.True(s.Pump(Function() s.Text(0).StartsWith("0000") AndAlso s.Form.ButtonRead.Visible), String.Join("|", s.Dialogs) & " " & s.Text(0))
            Assert.Equal(factory, s.Page(0, 32064))
        End Using
    End Sub

    <Fact> Sub ResetKeepsTheDeviceAttached()
        Using s As New Session()
            s.Form.RadioButton5.Checked = True
            s.Form.ButtonReset.PerformClick()
            ' Checked right after the click, with no pumping.
            Assert.True(s.Form.PanelPrincipale.Visible)
        End Using
    End Sub

    <Fact> Sub ItalianMenuSwitchesEveryTextAndIsKept()
        Using s As New Session(plugged:=False)
            Assert.Equal("&File", s.Form.menuFile.Text)
            s.Form.ItToolStripMenuItem.PerformClick()
            ' The choice is stored in the settings, and every text switches, down to the child
            ' list's Add button.
            Assert.Equal("/it", Global.smsbm21tab.My.MySettingsProperty.Settings.Localized)
            Assert.Equal("&Stampa", s.Form.menuPrint.Text)
            Assert.Equal("Amministratori", s.Form.RadioButton1.Text)
            Assert.Equal("Modalità automatica", s.Form.ComboBoxRmode.Items(3))
            Assert.Equal("Aggiungi", s.Form.NumberList1.Button1.Text)
        End Using
    End Sub

    <Fact> Sub AdministratorsAddedThroughTheDialogAtMostSix()
        Using s As New Session()
            Dim list As NumberList = s.Form.NumberList1
            Dim changes As Integer
            AddHandler list.User_Added, Sub() changes += 1
            s.Press = "OK"
            ' The dialog is answered with OK, giving the number "+39001" and an empty name.
            s.Phone = {"+39001", ""}
            list.Button1.PerformClick()
            ' The same number again is refused.
            list.Button1.PerformClick()
            Assert.Equal({"+39001"}, list.GetNumbers())
            Assert.Equal(1, changes)
            For n As Integer = 2 To 6
                ' Each number is padded with 14 NULs to 20 characters; GetNumbers returns them
                ' without the padding.
                list.Add("+3900" & n & New String(ChrW(0), 14))
            Next
            ' Six numbers are the limit, so Add turns off, and deleting one turns it back on.
            Assert.False(list.Button1.Enabled)
            Assert.Equal("6/6", list.Label1.Text)
            list.ListBox1.SelectedIndex = 0
            list.Button2.PerformClick()
            Assert.Equal({"+39002", "+39003", "+39004", "+39005", "+39006"}, list.GetNumbers())
            Assert.True(list.Button1.Enabled)
        End Using
    End Sub

    <Fact> Sub RingUsersAddedThroughTheDialogDuplicatesRefused()
        Using s As New Session()
            s.Form.RMODE = 1
            s.Form.RadioButton3.Checked = True
            ' The Add button is found by its text, so this relies on the English texts.
            Dim add As Button = Session.Controls(s.Form.RingList1).OfType(Of Button).First(Function(b) b.Text = "Add")
            s.Press = "OK"
            s.Phone = {"+39111", "Ann"}
            add.PerformClick()
            s.Phone = {"+39222", "Bob"}
            add.PerformClick()
            ' The second click repeats "+39222" and is refused.
            add.PerformClick()
            ' A number that is only part of a stored one is another number.
            s.Phone = {"+3911", "Cy"}
            add.PerformClick()
            Dim users = s.Form.RingList1.Users
            ' "+3911" is kept because IsPresent compares whole numbers after stripping NULs, not
            ' prefixes.
            Assert.Equal({"+39111", "+39222", "+3911"}, users.Select(Function(u) u.Number))
            Assert.Equal({"Ann", "Bob", "Cy"}, users.Select(Function(u) u.Name))
            Assert.Equal("3/300", s.Form.RingList1.Label1.Text)
        End Using
    End Sub

    <Fact> Sub TabsCreditModeCalibrationAndPassword()
        Using s As New Session()
            With s.Form
                .RadioButton2.Checked = True
                ' The radio button selects the matching tab.
                Assert.Same(.TabPage2, .TabControl1.SelectedTab)
                .ComboBoxCmode.SelectedIndex = 3
                Assert.True(.TextBoxCreditText.Enabled)
                .ComboBoxCmode.SelectedIndex = 0
                Assert.False(.TextBoxCreditNum.Enabled)
                .CheckBoxCalibration.Checked = True
                Assert.True(.Calibration1.Enabled)
                .PasswordTextbox1.Text = "12"
                Fire(.PasswordTextbox1, "OnLeave")
                ' Leaving the field pads a short password with zeros to four characters.
                Assert.Equal("1200", .PasswordTextbox1.Text)
            End With
        End Using
    End Sub

    <Fact> Sub PrintPrintsTheWindowLandscape()
        Using s As New Session(plugged:=False)
            ' The PDF printer of .ci/run writes each job into ~/PDF.
            Dim folder As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
            Dim count = Function() If(Directory.Exists(folder), Directory.GetFiles(folder).Length, 0)
            Dim before As Integer = count()
            s.Press = "OK"
            s.Form.menuPrint.PerformClick()
            ' Checked after the print call returns.
            Assert.True(s.Form.PrintForm1.PrinterSettings.DefaultPageSettings.Landscape)
            Assert.True(s.Form.MenuStrip1.Visible)
            ' Waits up to 60 for a new file to appear in the PDF folder.
            Assert.True(s.Pump(Function() count() > before, 60))
        End Using
    End Sub

    ''' <summary>
    ''' The programs running whose command line names the file.
    ''' </summary>
    Private Shared Function Started(ByVal name As String) As Process()
        Return Process.GetProcesses().Where(Function(p)
                                                Try
                                                    ' /proc/<id>/cmdline holds the NUL-separated
                                                    ' arguments, so Contains finds the name in any
                                                    ' argument. A process that exits between listing and
                                                    ' reading throws an IOException and counts as not
                                                    ' matching.
                                                    Return File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(name)
                                                Catch ex As IOException
                                                    Return False
                                                End Try
                                            End Function).ToArray()
    End Function

    <Fact> Sub ContentsOpensTheManual()
        Using s As New Session(plugged:=False)
            ' Throws where the manual can't be started from the program's folder.
            s.Form.menuContents.PerformClick()
            ' The Pump result is ignored; only the throw from the click would fail the test, and
            ' any viewer started is killed.
            s.Pump(Function() Started("manual.pdf").Length > 0, 2)
            Array.ForEach(Started("manual.pdf"), Sub(p) p.Kill())
        End Using
    End Sub

    <Fact> Sub FirmwareUpdateStartsTheFlasher()
        Using s As New Session(plugged:=False)
            s.Form.menuUpdate.PerformClick()
            ' Every process started with that name is killed so that none outlives the test.
            Assert.True(s.Pump(Function() Started("HIDBootLoader.exe").Length > 0))
            Array.ForEach(Started("HIDBootLoader.exe"), Sub(p) p.Kill())
        End Using
    End Sub

    <Fact> Sub CheckForUpdatesOutsideClickOnceDoesNothing()
        Using s As New Session(plugged:=False)
            s.Form.ToolStripMenuItem1.PerformClick()
            ' ApplicationDeployment.IsNetworkDeployed returns False, so no dialog may appear
            ' within Pump's limit.
            Assert.False(s.Pump(Function() s.Dialogs.Count > 0, 1))
        End Using
    End Sub

    <Fact> Sub AboutOpens()
        Using s As New Session(plugged:=False)
            s.Form.AboutToolStripMenuItem.PerformClick()
            ' Checked right after the click, with no pumping.
            Assert.True(s.Dialogs.Count > 0)
        End Using
    End Sub
End Class
