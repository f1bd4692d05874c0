' The tests share the TALLERIX_DEVICE variable, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test drives its own emulated TALLERIX.006: a fresh 32 KiB image named by TALLERIX_DEVICE,
''' deleted at the end so the device is unplugged.
''' </summary>
Public Class TallerixTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit makes a new instance of the class for each test, so every test gets its own temporary
    ''' image file and its own device object.
    ''' </summary>
    Private ReadOnly image As String = Path.GetTempFileName()
    Private ReadOnly dev As Tallerix
    ''' <summary>
    ''' Both flags are set by event handlers and are only ever checked by polling through WaitFor,
    ''' never straight after the action that should raise them.
    ''' </summary>
    Private attached, detached As Boolean

    Public Sub New()
        ' The zeroed 32768-byte image has to exist before the device object is made, because
        ' HidDevices.Enumerate returns no device unless the file named by TALLERIX_DEVICE exists.
        File.WriteAllBytes(image, New Byte(32767) {})
        Environment.SetEnvironmentVariable("TALLERIX_DEVICE", image)
        dev = New Tallerix(-1)
        AddHandler dev.Attached, Sub() attached = True
        AddHandler dev.Detached, Sub() detached = True
        ' Construction fails unless Attached arrives within WaitFor's five seconds.
        Assert.True(WaitFor(Function() attached))
    End Sub

    ''' <summary>
    ''' The status report is deleted first and then the image. File.Delete does nothing when a file
    ''' is already gone, so tests that delete the image themselves still clean up.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(image & ".status")
        File.Delete(image)
    End Sub

    ''' <summary>
    ''' Polls every 20 ms until the condition holds or five seconds pass. It then evaluates the
    ''' condition once more, so a condition met right at the limit still counts; on timeout it
    ''' returns False rather than throwing.
    ''' </summary>
    Private Shared Function WaitFor(ByVal done As Func(Of Boolean)) As Boolean
        Dim limit As Date = Now.AddSeconds(5)
        Do Until done() OrElse Now > limit
            Threading.Thread.Sleep(20)
        Loop
        Return done()
    End Function

    ''' <summary>
    ''' Reads the stored bytes from the file itself rather than through the device, so assertions
    ''' see what was really written. Near the end of the file Take yields fewer than 64 bytes.
    ''' </summary>
    Private Function Page(ByVal address As Integer) As Byte()
        Return File.ReadAllBytes(image).Skip(address).Take(64).ToArray()
    End Function

    Private Function Text(ByVal address As Integer) As String
        ' Only trailing NULs are trimmed, so a NUL inside the text would stay in the string.
        Return Encoding.ASCII.GetString(Page(address)).TrimEnd(ChrW(0))
    End Function

    ''' <summary>
    ''' Changes the image without going through the device, to set up contents that the reads must
    ''' then decode.
    ''' </summary>
    Private Sub Poke(ByVal address As Integer, ByVal bytes As Byte())
        Dim data As Byte() = File.ReadAllBytes(image)
        bytes.CopyTo(data, address)
        File.WriteAllBytes(image, data)
    End Sub

    ''' <summary>
    ''' The emulated device answers command 5 by copying up to 65 bytes of the .status file into its
    ''' reply from byte 0. So report indexes here are reply indexes, report ID included.
    ''' </summary>
    Private Function Status(ByVal report As Byte()) As Tallerix.DeviceStatus
        Dim st As Tallerix.DeviceStatus
        File.WriteAllBytes(image & ".status", report)
        Assert.True(dev.GetStatus(st))
        Return st
    End Function

#Region "Members"
    <Fact> Sub AttachAndDetachFollowTheImageFile()
        Assert.True(dev.IsConnected)
        Assert.Equal("TALLERIX.006", dev.DeviceInfo.ProductName)
        File.Delete(image)
        Assert.True(WaitFor(Function() detached))
        Assert.False(dev.IsConnected)
        ' Reset so that the wait below sees a new Attached raised by recreating the file, not the
        ' one from construction.
        attached = False
        File.WriteAllBytes(image, New Byte(32767) {})
        Assert.True(WaitFor(Function() attached))
        Assert.True(dev.IsConnected)
    End Sub

    <Fact> Sub RawPagesOfBytesAndText()
        ' back has 65 elements, one more than a page. s starts as "x", and the expected "xABC"
        ' shows that a text read is appended to what the variable already holds.
        Dim data As Byte() = Enumerable.Range(1, 64).Select(Function(i) CByte(i)).ToArray(), back(64) As Byte, s As String = "x"
        ' &H7FC0 is 32704, and 32704 + 64 = 32768, so this is the last page that fits in the
        ' image.
        Assert.True(dev.Memory.WriteEEpromPage(&H7FC0, data))
        Assert.Equal(data, Page(&H7FC0))
        Assert.True(dev.Memory.ReadEEpromPage(&H7FC0, back))
        Assert.Equal(data, back.Take(64).ToArray())
        Assert.True(dev.Memory.WriteEEpromPage(&H100, "ABC"))
        Assert.True(dev.Memory.ReadEEpromPage(&H100, s))
        Assert.Equal("xABC", s)
    End Sub

    <Fact> Sub SettingsReadBackAsWritten()
        Dim s As New Tallerix.TallerixSettings With {.Password = "1234", .RelayMode = 1, .TempMode = 2, .NTC1Calibration = -5,
            .NTC2Calibration = 7, .Autom_threshold = 20, .Frost_hysteresis = 3, .Notify = 1, .Reply = 1}
        dev.Settings = s
        Assert.Equal(s, dev.Settings)
    End Sub

    <Fact> Sub InputTextsReadBackAsWritten()
        Dim t70 As String = New String("a"c, 35) & New String("b"c, 35), a As String = "", b As String = "", c As String = "", d As String = ""
        ' And rather than AndAlso runs all four calls even after one fails. t70 has 70 characters,
        ' so it spans two pages.
        Assert.True(dev.SetInput1Open_Text(t70) And dev.SetInput1Close_Text("c1") And dev.SetInput2Open_Text("o2") And dev.SetInput2Close_Text(t70))
        Assert.True(dev.GetInput1Open_Text(a) And dev.GetInput1Close_Text(b) And dev.GetInput2Open_Text(c) And dev.GetInput2Close_Text(d))
        Assert.Equal({t70, "c1", "o2", t70}, {a, b, c, d})
    End Sub

    <Fact> Sub PulseSmsAndServiceStrings()
        Dim sms As String = ""
        Assert.True(dev.SetPulseSMS("no pulse"))
        Assert.Equal("no pulse", dev.PulseString)
        ' GetPulseSMS returns the value last assigned to PulseString, and the other three
        ' properties keep what was set.
        dev.OnString = "on" : dev.OffString = "off" : dev.NotifyString = "+39333" : dev.PulseString = "beat"
        Assert.True(dev.GetPulseSMS(sms))
        Assert.Equal({"beat", "on", "off", "+39333"}, {sms, dev.OnString, dev.OffString, dev.NotifyString})
    End Sub

    <Fact> Sub AdministratorsStartingWithPlus()
        Dim back() As String = Nothing
        ' "3930" has no leading plus and is dropped. The four kept numbers come back NUL-padded to
        ' 20 characters.
        Assert.True(dev.SetUsers({"+391", "+392", "3930", "+394", "+395"}))
        Assert.True(dev.GetUsers(back))
        Assert.Equal({"+391", "+392", "+394", "+395"}, back.Select(Function(u) u.TrimEnd(ChrW(0))).ToArray())
        Assert.Equal(20, back(0).Length)
    End Sub

    <Fact> Sub RingUsersReadBackAsWritten()
        Dim changed As Integer, back() As Tallerix.Users = Nothing
        Dim users = Enumerable.Range(1, 4).Select(Function(i) New Tallerix.Users("+39" & i, "user" & i)).ToArray()
        AddHandler dev.UserListChanged, Sub() changed += 1
        Assert.True(dev.SetRingUsers(users))
        Assert.True(dev.GetRingUsers(back))
        ' The list always comes back with 300 entries; slots past the written users are empty.
        Assert.Equal(300, back.Length)
        Assert.Equal(users.Select(Function(u) u.Number & "/" & u.Name),
                     back.Take(5).Select(Function(u) u.Number.TrimEnd(ChrW(0)) & "/" & u.Name.TrimEnd(ChrW(0))).Take(4))
        Assert.Equal("/", back(4).Number.TrimEnd(ChrW(0)) & "/" & back(4).Name.TrimEnd(ChrW(0)))
        ' The fourth number starts the second page at &H1940, so a 64-byte page holds three
        ' 20-character numbers.
        Assert.Equal("+394", Text(&H1900 + 64).Substring(0, 4))
        ' A single SetRingUsers raises 200 events. This matches one per page for 100 pages of
        ' numbers from &H1900 plus 100 pages of names from &H3200.
        Assert.Equal(200, changed)
    End Sub

    <Fact> Sub CreditReadBackAsWritten()
        Dim c As New Tallerix.Credit With {.CreditMode = 2, .CreditNumber = "4916", .CreditText = "SALDO"}, back As Tallerix.Credit
        Assert.True(dev.SetCredit(c))
        Assert.True(dev.GetCredit(back))
        Assert.Equal(c, back)
    End Sub

    <Fact> Sub InputsReadBackAsWritten()
        Dim inputs As New Tallerix.Inputs With {.Input1 = 1, .Input2 = 0, .DelayInput1 = 2.5F, .DelayInput2 = 0.3F}, back As Tallerix.Inputs
        Assert.True(dev.SetInputs(inputs))
        Assert.True(dev.GetInputs(back))
        Assert.Equal(inputs, back)
        ' Input1 = 1 reads as OPENED and Input2 = 0 as CLOSED.
        Assert.Equal(Tallerix.InStatus.OPENED, dev(Tallerix.InList.ING1))
        Assert.Equal(Tallerix.InStatus.CLOSED, dev(Tallerix.InList.ING2))
    End Sub

    <Fact> Sub RelaySwitchedOn()
        dev.OutputStatus = Tallerix.OutStatus.ON
        Assert.Equal(1, Page(&HC0)(0))
        Assert.Equal(Tallerix.OutStatus.ON, dev.OutputStatus)
    End Sub

    <Fact> Sub ErrorLogEntryWrittenAndCleared()
        dev.Errors(2) = "E12 no SIM"
        Assert.Equal("E12 no SIM", dev.Errors(2))
        Assert.Equal("E12 no SIM", Text(&HD00))
        dev.Errors(2) = ""
        Assert.Equal("", dev.Errors(2))
        ' Clearing an entry zeroes its whole 64-byte page, not just the text.
        Assert.Equal(New Byte(63) {}, Page(&HD00))
    End Sub

    <Fact> Sub StatusGivesTheSignal()
        Dim report(64) As Byte
        ' With byte 8 at 1, byte 7 is the signal; Status_ReportDecoding shows that byte 8 at 0
        ' gives -1 instead.
        report(7) = 3 : report(8) = 1
        Assert.Equal(3, Status(report).Signal)
    End Sub

    <Fact> Sub ResetAndApply()
        Assert.True(dev.Reset())
        Assert.True(dev.Apply())
    End Sub
#End Region

#Region "Rules"
    <Fact> Sub Texts_SplitAt59Characters()
        dev.SetInput1Open_Text(New String("x"c, 61))
        ' 61 characters split as 59 on the first page and 2 on the next, while exactly 60 fit on
        ' one page and leave the next page empty.
        Assert.Equal({59, 2}, {Text(&H500).Length, Text(&H540).Length})
        dev.SetInput1Open_Text(New String("y"c, 60))
        Assert.Equal({60, 0}, {Text(&H500).Length, Text(&H540).Length})
    End Sub

    <Fact> Sub Pages_PaddedCutAtPageEndAndReadToFirstNul()
        Dim s As String = "", full As Byte() = Enumerable.Repeat(CByte(255), 65).ToArray()
        Assert.True(dev.Memory.WriteEEpromPage(&H200, full))
        ' The 65th byte of 255 is dropped at the page end, so the next page stays zero. The
        ' 60-byte write then pads its page with zeros, clearing the earlier 255s.
        Assert.Equal(0, Page(&H240)(0))
        Assert.True(dev.Memory.WriteEEpromPage(&H200, New Byte(59) {}))
        Assert.Equal(New Byte(63) {}, Page(&H200))
        Poke(&H200, Encoding.ASCII.GetBytes("AB" & ChrW(0) & "CD"))
        Assert.True(dev.Memory.ReadEEpromPage(&H200, s))
        Assert.Equal("AB", s)
    End Sub

    <Fact> Sub Credit_PageDecoding()
        Dim back As Tallerix.Credit
        ' Mode byte 3, then a 20-byte NUL-padded number, then the text. The byte 200 is outside
        ' ASCII and decodes as "?".
        Poke(&H180, Encoding.ASCII.GetBytes(ChrW(3) & "4916".PadRight(20, ChrW(0)) & "AB").Concat({CByte(200)}).ToArray())
        Assert.True(dev.GetCredit(back))
        Assert.Equal({"3", "4916", "AB?"}, {CStr(back.CreditMode), back.CreditNumber, back.CreditText})
    End Sub

    <Fact> Sub Inputs_BitField()
        Dim back As Tallerix.Inputs
        ' Byte &H80 holding 2 reads as Input1 0 and Input2 1, with ING1 closed and ING2 open; the
        ' next byte, 25, gives a delay of 2.5. Holding 5 it reads Input1 1 and Input2 1 with both
        ' inputs closed. So the live states are not taken from the same bits as the flags.
        Poke(&H80, {2, 25})
        Assert.Equal({Tallerix.InStatus.CLOSED, Tallerix.InStatus.OPENED}, {dev(Tallerix.InList.ING1), dev(Tallerix.InList.ING2)})
        Assert.True(dev.GetInputs(back))
        Assert.Equal({0, 1, 2.5F}, {back.Input1, back.Input2, back.DelayInput1})
        Poke(&H80, {5})
        Assert.Equal({Tallerix.InStatus.CLOSED, Tallerix.InStatus.CLOSED}, {dev(Tallerix.InList.ING1), dev(Tallerix.InList.ING2)})
        Assert.True(dev.GetInputs(back))
        Assert.Equal({1, 1}, {back.Input1, back.Input2})
    End Sub

    <Fact> Sub Settings_CalibrationSignBytes()
        ' Bytes 8 and 9 are signed two's-complement: 200 reads as 200 - 256 = -56, and writing -1
        ' and -128 stores 255 and 128.
        Poke(0, {49, 50, 51, 52, 0, 0, 0, 0, 200, 127})
        Assert.Equal({-56, 127}, {dev.Settings.NTC1Calibration, dev.Settings.NTC2Calibration})
        dev.Settings = New Tallerix.TallerixSettings With {.Password = "0000", .NTC1Calibration = -1, .NTC2Calibration = -128}
        Assert.Equal({255, 128}, {Page(0)(8), Page(0)(9)})
    End Sub

    <Fact> Sub Status_ReportDecoding()
        ' Bytes: 0 NUL, 1 '-', 2 = 3, 3 = 5, then 23 NULs at 4 to 26 and the IMEI at 27 to 41, for
        ' 42 bytes in all. Sign, whole and tenths give -3.5. Byte 8 stays 0, so Signal is -1
        ' despite byte 7 = 9. Bytes 25 and 26 at 12 and 50 give a credit of 12.5.
        Dim report As Byte() = Encoding.ASCII.GetBytes(ChrW(0) & "-" & ChrW(3) & ChrW(5) & "".PadRight(23, ChrW(0)) & "356938035643809")
        report(7) = 9 : report(16) = 1 : report(25) = 12 : report(26) = 50
        Dim st = Status(report)
        Assert.Equal(-3.5F, st.GetProbe.NTCinternal)
        Assert.Equal(-1, st.Signal)
        Assert.False(st.SimPresent)
        Assert.Equal(12.5F, st.Credit)
        Assert.Equal("356938035643809", st.IMEI)
        report(25) = 255 : report(26) = 10
        Assert.Equal(-1.0F, Status(report).Credit)
    End Sub

    <Fact> Sub NoDeviceOrRefusedAddress_CallsFailAndLeaveValues()
        Dim bytes(63) As Byte, s As String = "kept", report(64) As Byte
        report(7) = 4 : report(8) = 1
        Dim st As New Tallerix.DeviceStatus(report)
        ' &H8000 is 32768, and 32768 + 64 is past the image end, so the device refuses the
        ' address.
        Assert.False(dev.Memory.ReadEEpromPage(&H8000, bytes))
        Assert.False(dev.Memory.WriteEEpromPage(&H8000, bytes))
        File.Delete(image)
        Assert.True(WaitFor(Function() detached))
        ' Or rather than OrElse makes every call run, so each must fail on its own once the device
        ' is unplugged.
        Assert.False(dev.Memory.ReadEEpromPage(0, bytes) Or dev.Memory.ReadEEpromPage(0, s) Or
                     dev.Memory.WriteEEpromPage(0, bytes) Or dev.Memory.WriteEEpromPage(0, "x"))
        Assert.False(dev.GetInput1Open_Text(s))
        Assert.Equal("kept", s)
        Assert.False(dev.GetStatus(st))
        ' A failed GetStatus leaves st as it was, still holding signal 4.
        Assert.Equal(4, st.Signal)
    End Sub
#End Region
End Class
