Option Strict On
Option Explicit On
Imports System.Text
Imports System.Timers
Imports HidLibrary

Public Class Tallerix
    Const VID As UInt16 = 1240 'decimal 1240=hex 04D8
    Const PID As UInt16 = 64045 'decimal 64045=hex FA2D
#Region "EEPROM MemorySpace Allocation"
    Private Const OUTPUT_STATUS As Integer = &HC0                     ' 1 page
    Private Const INPUTS_STATUS As Integer = &H80                     ' 1 page

    Private Const USERM0 As Integer = &H280                           ' 1 page
    Private Const USERM1 As Integer = &H2C0                           ' 1 page

    Private Const URING As Integer = &H1900                           ' 200 pages

    Private Const SMS1_OPENED_0 As Integer = &H500                    ' 2 pages
    Private Const SMS1_OPENED_1 As Integer = &H540
    Private Const SMS1_CLOSED_0 As Integer = &H580                    ' 2 pages
    Private Const SMS1_CLOSED_1 As Integer = &H5C0

    Private Const SMS2_OPENED_0 As Integer = &H600                    ' 2 pages
    Private Const SMS2_OPENED_1 As Integer = &H640
    Private Const SMS2_CLOSED_0 As Integer = &H680                    ' 2 pages
    Private Const SMS2_CLOSED_1 As Integer = &H6C0
#End Region
    Public Delegate Sub AttachedEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Event Attached As AttachedEventHandler
    Public Delegate Sub DetachedEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Event Detached As DetachedEventHandler
    Public Delegate Sub UserListChangedEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Event UserListChanged As UserListChangedEventHandler
    Private Hids() As HidDevice
    Private WithEvents Hid As HidDevice
    Private WithEvents SearchDevice As New Timers.Timer
    Private ReadOnly searchLock As New Object
    Private devidx As Integer
    ''' <summary>
    ''' Specify the Index-Position of the TALLERIX-Device from the HidDevices if connected more than a TALLERIX-Device.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(Optional ByVal index As Integer = -1)
        'La ricerca della periferica lanciata avviene ogni T ms 
        'questo condiziona direttamente la rapidita del sistema in 
        'ambito plug & play!!!
        SearchDevice.Interval = 100
        SearchDevice.Start()
        devidx = index
    End Sub
    ''' <summary>
    ''' Runs on a thread-pool thread every 100 ms; a tick that starts while an earlier one is still
    ''' running waits for it. With no handle it enumerates devices by VID and PID. An explicit index picks that
    ''' device without checking the product name; otherwise the first one named "TALLERIX.006" is taken.
    ''' An index past the end just retries on the next tick.
    ''' </summary>
    Private Sub SearchDevice_Elapsed(ByVal sender As System.Object, ByVal e As ElapsedEventArgs) Handles SearchDevice.Elapsed
        ' One tick at a time, and never while Hid_Removed tears the handle down.
        SyncLock searchLock
            If Hid Is Nothing Then
                Hids = HidDevices.Enumerate(VID, PID)
                If devidx >= 0 Then
                    If devidx < Hids.Length Then
                        ' Assigning the WithEvents field hooks Hid_Inserted and Hid_Removed to the new
                        ' instance.
                        Hid = New HidDevice(Hids(devidx).DevicePath, Hids(devidx).Description)
                        'aprendo il canale di comunicazione IO con la periferica USB
                        Hid.Open(HidDevice.DeviceMode.NonOverlapped, HidDevice.DeviceMode.NonOverlapped)
                    End If
                Else
                    For index As Integer = 0 To Hids.Length - 1
                        If Hids(index).ProductName = "TALLERIX.006" Then
                            Hid = New HidDevice(Hids(index).DevicePath, Hids(index).Description)
                            'aprendo il canale di comunicazione IO con la periferica USB
                            Hid.Open(HidDevice.DeviceMode.NonOverlapped, HidDevice.DeviceMode.NonOverlapped)
                            Exit For
                        End If
                    Next
                End If
            Else
                ' A handle that is no longer open is dropped so the next tick searches again. This
                ' path does not raise Detached.
                If Hid.IsOpen = False Then
                    Hid = Nothing
                End If
            End If
        End SyncLock
    End Sub
    ''' <summary>
    ''' Helper for Eeprom programming and Control to the TALLERIX
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Memory() As Eeprom
        Get
            ' Each access builds a new Eeprom over whatever Hid is at that moment. So the two page
            ' reads of one method may use different handles if the device changes in between.
            Return New Eeprom(Hid)
        End Get
    End Property
    ''' <summary>
    ''' Get device Info from the Hid-HidAttribute Properties
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DeviceInfo() As DeviceInfos
        Get
            Dim infos As New DeviceInfos

            With infos
                If Hid IsNot Nothing Then
                    ._Manufacturer = Hid.Manufacturer
                    ._ProductName = Hid.ProductName
                    ._SerialNumber = Hid.SerialNumber
                    ._Version = CStr(Hid.Attributes.Version)
                End If
            End With

            Return infos
        End Get
    End Property
    ''' <summary>
    ''' Get the SMS sent via GSM on the INPUT1 Open Condition
    ''' </summary>
    ''' <param name="smsbody">SMS Text</param>
    ''' <returns>True:OK ELSE= Error</returns>
    ''' <remarks>smsbody passed by reference ByRef</remarks>
    Public Function GetInput1Open_Text(ByRef smsbody As String) As Boolean
        ' Both pages are read into the same buffer. The ByRef argument is assigned only when both
        ' reads succeed, so on failure the caller's string is left as it was.
        Dim buffer As String = ""
        'SMS1_OPENED (75 Char Max)
        If Not Memory.ReadEEpromPage(SMS1_OPENED_0, buffer) Then Return False
        If Not Memory.ReadEEpromPage(SMS1_OPENED_1, buffer) Then Return False

        smsbody = buffer
        Return True
    End Function
    ''' <summary>
    ''' Get the SMS sent via GSM on the INPUT1 Close Condition
    ''' </summary>
    ''' <param name="smsbody">SMS Text</param>
    ''' <returns>True:OK ELSE= Error</returns>
    ''' <remarks>smsbody passed by reference ByRef</remarks>
    Public Function GetInput1Close_Text(ByRef smsbody As String) As Boolean
        Dim buffer As String = ""
        'SMS1_CLOSED (75 Char Max)
        If Not Memory.ReadEEpromPage(SMS1_CLOSED_0, buffer) Then Return False
        If Not Memory.ReadEEpromPage(SMS1_CLOSED_1, buffer) Then Return False

        smsbody = buffer
        Return True
    End Function
    ''' <summary>
    ''' Get the SMS sent via GSM on the INPUT2 Open Condition
    ''' </summary>
    ''' <param name="smsbody">SMS Text</param>
    ''' <returns>True:OK ELSE= Error</returns>
    ''' <remarks>smsbody passed by reference ByRef</remarks>
    Public Function GetInput2Open_Text(ByRef smsbody As String) As Boolean
        Dim buffer As String = ""
        If Not Memory.ReadEEpromPage(SMS2_OPENED_0, buffer) Then Return False
        If Not Memory.ReadEEpromPage(SMS2_OPENED_1, buffer) Then Return False

        smsbody = buffer
        Return True
    End Function
    ''' <summary>
    ''' Get the SMS sent via GSM on the INPUT2 Close Condition
    ''' </summary>
    ''' <param name="smsbody">SMS Text</param>
    ''' <returns>True:OK ELSE= Error</returns>
    ''' <remarks>smsbody passed by reference ByRef</remarks>
    Public Function GetInput2Close_Text(ByRef smsbody As String) As Boolean
        Dim buffer As String = ""
        If Not Memory.ReadEEpromPage(SMS2_CLOSED_0, buffer) Then Return False
        If Not Memory.ReadEEpromPage(SMS2_CLOSED_1, buffer) Then Return False

        smsbody = buffer
        Return True
    End Function
    ''' <summary>
    ''' Get the SMS sent via GSM to the Number as an Alarm in case of Stop or lack of pulse from TALLERIX
    ''' </summary>
    ''' <param name="smsbody">SMS Text</param>
    ''' <returns>True:OK ELSE= Error</returns>
    ''' <remarks></remarks>
    Public Function GetPulseSMS(ByRef smsbody As String) As Boolean
        Dim buffer As String = ""
        ' This is the same page as PulseString, so both return the same text.
        If Not Memory.ReadEEpromPage(&H980, buffer) Then Return False

        smsbody = buffer
        Return True
    End Function
    ''' <summary>
    ''' Set the SMS sent via GSM to the Number as an Alarm in case of Stop or lack of pulse from TALLERIX
    ''' </summary>
    ''' <param name="smsbody">SMS Text</param>
    ''' <returns>True:OK ELSE= Error</returns>
    ''' <remarks></remarks>
    Public Function SetPulseSMS(ByRef smsbody As String) As Boolean
        ' Writes the same page as the PulseString setter.
        If Not Memory.WriteEEpromPage(&H980, smsbody) Then Return False
        Return True
    End Function
    ''' <summary>
    ''' SET the SMS via GSM of the INPUT1 Open Condition
    ''' </summary>
    ''' <param name="smsbody">SMS Text</param>
    ''' <returns>True:OK ELSE= Error</returns>
    ''' <remarks></remarks>
    Public Function SetInput1Open_Text(ByRef smsbody As String) As Boolean
        ' Text longer than 60 characters is split at index 59: a 70-character text puts 59
        ' characters in the first page and 11 in the second. A text of exactly 60 characters stays
        ' whole in the first page. A Nothing argument throws NullReferenceException at Length.
        If smsbody.Length > 60 Then
            If Not Memory.WriteEEpromPage(SMS1_OPENED_0, smsbody.Substring(0, 59)) Then Return False
            If Not Memory.WriteEEpromPage(SMS1_OPENED_1, smsbody.Substring(59)) Then Return False
        Else
            If Not Memory.WriteEEpromPage(SMS1_OPENED_0, smsbody) Then Return False
            ' The second page is written even for short text, with an empty string, so every call
            ' sets both pages. If this second write fails, the first page already holds the new
            ' text.
            If Not Memory.WriteEEpromPage(SMS1_OPENED_1, "") Then Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' SET the SMS via GSM of the INPUT1 Close Condition
    ''' </summary>
    ''' <param name="smsbody">SMS Text</param>
    ''' <returns>True:OK ELSE= Error</returns>
    ''' <remarks></remarks>
    Public Function SetInput1Close_Text(ByRef smsbody As String) As Boolean

        If smsbody.Length > 60 Then
            If Not Memory.WriteEEpromPage(SMS1_CLOSED_0, smsbody.Substring(0, 59)) Then Return False
            If Not Memory.WriteEEpromPage(SMS1_CLOSED_1, smsbody.Substring(59)) Then Return False
        Else
            If Not Memory.WriteEEpromPage(SMS1_CLOSED_0, smsbody) Then Return False
            If Not Memory.WriteEEpromPage(SMS1_CLOSED_1, "") Then Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' SET the SMS via GSM of the INPUT2 Open Condition
    ''' </summary>
    ''' <param name="smsbody">SMS Text</param>
    ''' <returns>True:OK ELSE= Error</returns>
    ''' <remarks></remarks>
    Public Function SetInput2Open_Text(ByRef smsbody As String) As Boolean
        If smsbody.Length > 60 Then
            If Not Memory.WriteEEpromPage(SMS2_OPENED_0, smsbody.Substring(0, 59)) Then Return False
            If Not Memory.WriteEEpromPage(SMS2_OPENED_1, smsbody.Substring(59)) Then Return False
        Else
            If Not Memory.WriteEEpromPage(SMS2_OPENED_0, smsbody) Then Return False
            If Not Memory.WriteEEpromPage(SMS2_OPENED_1, "") Then Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' SET the SMS via GSM of the INPUT2 Close Condition
    ''' </summary>
    ''' <param name="smsbody">SMS Text</param>
    ''' <returns>True:OK ELSE= Error</returns>
    ''' <remarks></remarks>
    Public Function SetInput2Close_Text(ByRef smsbody As String) As Boolean
        If smsbody.Length > 60 Then
            If Not Memory.WriteEEpromPage(SMS2_CLOSED_0, smsbody.Substring(0, 59)) Then Return False
            If Not Memory.WriteEEpromPage(SMS2_CLOSED_1, smsbody.Substring(59)) Then Return False
        Else
            If Not Memory.WriteEEpromPage(SMS2_CLOSED_0, smsbody) Then Return False
            If Not Memory.WriteEEpromPage(SMS2_CLOSED_1, "") Then Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Get if the device is Connected and Hid.IsOpen
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IsConnected() As Boolean
        Get
            Return Hid IsNot Nothing AndAlso (Hid.IsConnected And Hid.IsOpen)
        End Get
    End Property
    ''' <summary>
    ''' Get or Set the Relè Status ON or OFF
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Duration: 8ms max</remarks>
    Public Enum OutStatus
        OFF = 0
        [ON] = 1
    End Enum
    Public Property OutputStatus() As OutStatus
        Get
            Dim buf(63) As Byte
            Memory.ReadEEpromPage(OUTPUT_STATUS, buf)
            ' Stored values other than 0 and 1 come back as undefined OutStatus values.
            Return CType(buf(0), OutStatus)
        End Get
        Set(ByVal value As OutStatus)
            Dim buf(63) As Byte
            buf(0) = CByte(value)
            'Se Fallisce la scrittura Invalido Hid per fa porlo ricercare il dispositivo
            If Not Memory.WriteEEpromPage(OUTPUT_STATUS, buf) Then
                If Hid IsNot Nothing Then
                    Hid.Close()
                    Hid.Dispose()
                End If
                Hid = Nothing
                ' Reinizializza i devices collegati
                Hids = Nothing
            End If
        End Set
    End Property
    ''' <summary>
    ''' Get the Changed Input Status
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Enum InList
        ING1 = 0
        ING2 = 1
    End Enum
    Public Enum InStatus
        CLOSED = 0
        OPENED = 1
    End Enum
    ''' <summary>
    ''' Byte 0 of the inputs page is a bit field: bit 0 is ING1 and bit 1 is ING2, so 3 means both
    ''' are opened. Any value above 3 reports both as CLOSED. Index 0 selects ING1, and any other
    ''' value selects ING2.
    ''' </summary>
    Public Default ReadOnly Property InputsStatus(ByVal Index As InList) As InStatus
        Get
            Dim buf(63) As Byte
            Memory.ReadEEpromPage(INPUTS_STATUS, buf)
            Dim ING1 As InStatus = InStatus.CLOSED
            Dim ING2 As InStatus = InStatus.CLOSED
            Select Case buf(0)
                Case 1
                    ING1 = InStatus.OPENED
                Case 2
                    ING2 = InStatus.OPENED
                Case 3
                    ING1 = InStatus.OPENED
                    ING2 = InStatus.OPENED
            End Select
            If Index = 0 Then
                Return ING1
            Else
                Return ING2
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reset the device
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Reset() As Boolean
        Dim buf(63) As Byte
        ' Byte 0 stays 0 as the report ID, and byte 1 carries command 3. Hid is used directly, so
        ' calling this with no device throws NullReferenceException.
        buf(1) = &H3
        Return Hid.Write(buf)
    End Function
    ''' <summary>
    ''' This Method is thought to be Used to Agregate Any Short of Control of the Credit on the Device
    ''' </summary>
    ''' <param name="CreditResult"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetCredit(ByRef CreditResult As Credit) As Boolean
        Dim buf(63) As Byte
        'read page 384
        If Not Memory.ReadEEpromPage(&H180, buf) Then Return False
        ' Resets every field first, so nothing of the caller's value survives.
        CreditResult = Nothing
        CreditResult.CreditMode = buf(0)
        ' Page layout: byte 0 is the mode, bytes 1 to 20 the number, bytes 21 to 40 the text.
        ' Trailing NULs are trimmed, and bytes above 127 decode as "?".
        CreditResult.CreditNumber = System.Text.Encoding.ASCII.GetString(buf).Substring(1, 20).Trim(ChrW(0))
        CreditResult.CreditText = System.Text.Encoding.ASCII.GetString(buf).Substring(21, 20).Trim(ChrW(0))
        Return True
    End Function
    ''' <summary>
    ''' This Method is thought to be Used to Agregate Any Short of Control of the Credit on the Device
    ''' </summary>
    ''' <param name="CreditToSet"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SetCredit(ByVal CreditToSet As Credit) As Boolean
        Dim buf As String = ""
        'write page 384
        buf = Chr(CreditToSet.CreditMode) & CreditToSet.CreditNumber.PadRight(20, ChrW(0)) & CreditToSet.CreditText.PadRight(20, ChrW(0))
        Return Memory.WriteEEpromPage(&H180, buf)
    End Function
    ''' <summary>
    ''' Get or Set the Settings of the TALLERIX
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Settings() As TallerixSettings
        Get
            Dim buf(63) As Byte
            'read page 0
            Memory.ReadEEpromPage(&H0, buf)
            Dim val As New TallerixSettings
            val.SetData(buf)
            Return val
        End Get
        Set(ByVal value As TallerixSettings)
            'write page 0
            Memory.WriteEEpromPage(&H0, value.GetData())
        End Set
    End Property
    ''' <summary>
    ''' Scrive e Legge Gli errori memorizati nell'TALLERIX
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>L'errore va settato vuoto per essere rimosso e gli ERRORS deve essere 10 max</remarks>
    Public Property Errors(ByVal index As Integer) As String
        Get
            Dim buf As String = ""
            'read page 3200
            Memory.ReadEEpromPage(&HC80 + (index * 64), buf)
            Return buf
        End Get
        Set(ByVal value As String)
            'write page 3200
            Memory.WriteEEpromPage(&HC80 + (index * 64), value)
        End Set
    End Property
#Region "OUTGOING / SERVICE STRINGS"
    ''' <summary>
    ''' OFF Message Written into TALLERIX (50 Char MAX) 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property OffString() As String
        Get
            Dim buf As String = ""
            'read page 2304
            Memory.ReadEEpromPage(&H900, buf)
            Return buf
        End Get
        Set(ByVal value As String)
            'write page 2304
            Memory.WriteEEpromPage(&H900, value)
        End Set
    End Property
    ''' <summary>
    ''' ON Message Written into TALLERIX (50 Char MAX) 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property OnString() As String
        Get
            Dim buf As String = ""
            'read page 2368
            Memory.ReadEEpromPage(&H940, buf)
            Return buf
        End Get
        Set(ByVal value As String)
            'write page 2368
            Memory.WriteEEpromPage(&H940, value)
        End Set
    End Property
    ''' <summary>
    ''' Pulse Message Written into TALLERIX (50 Char MAX) 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PulseString() As String
        Get
            Dim buf As String = ""
            'read page 2432
            Memory.ReadEEpromPage(&H980, buf)
            Return buf
        End Get
        Set(ByVal value As String)
            'write page 2432
            Memory.WriteEEpromPage(&H980, value)
        End Set
    End Property
    ''' <summary>
    ''' Secondary Notify Number (25 Char MAX) 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NotifyString() As String
        Get
            Dim buf As String = ""
            'read page 2496
            Memory.ReadEEpromPage(&H9C0, buf)
            Return buf
        End Get
        Set(ByVal value As String)
            'write page 2496
            Memory.WriteEEpromPage(&H9C0, value)
        End Set
    End Property
#End Region
    Public Function GetUsers(ByRef userarray() As String) As Boolean
        Dim usersList As New ArrayList, buf(63) As Byte, readString As String = ""
        If Not Memory.ReadEEpromPage(USERM0, buf) Then Return False
        ' Each page holds three 20-byte slots at 0, 20 and 40. Only slots starting with "+" are
        ' returned, as the full 20 characters with trailing NULs. With none found the result is an
        ' empty array. On a failed read the caller's array is left unchanged.
        For i As Integer = 0 To 40 Step 20
            readString = Encoding.ASCII.GetString(buf, i, 20)
            'Aggiunge USER SE VALIDO
            If readString.StartsWith("+") Then usersList.Add(readString)
        Next
        If Not Memory.ReadEEpromPage(USERM1, buf) Then Return False
        For i As Integer = 0 To 40 Step 20
            readString = Encoding.ASCII.GetString(buf, i, 20)
            'Aggiunge USER SE VALIDO
            If readString.StartsWith("+") Then usersList.Add(readString)
        Next
        'riversare tutto nell'array di stringhe e restituire tuto
        ReDim userarray(0 To usersList.Count - 1)
        For i As Integer = 0 To usersList.Count - 1
            userarray(i) = CStr(usersList(i))
        Next
        usersList = Nothing
        Return True
    End Function
    Public Function SetUsers(ByVal userarray() As String) As Boolean
        Dim buf(63) As Byte
        Dim max0, limit As Integer
        ' Only the first three entries go to USERM0; entries from index 3 on go to USERM1.
        If userarray.Length <= 3 Then max0 = userarray.Length - 1 Else max0 = 2
        For i As Integer = 0 To max0
            For n As Integer = 0 To userarray(i).Length - 1
                ' Entry i starts at byte i*20, and each entry must be at most 20 characters or it
                ' runs into the next slot. Past byte 63 this throws IndexOutOfRangeException. An
                ' empty array leaves both buffers as zeros.
                buf(i * 20 + n) = CByte(Asc(userarray(i)(n)))
            Next
        Next
        ' The first page is written before the second is built, so if the second write fails the
        ' first already holds the new entries.
        If Not Memory.WriteEEpromPage(USERM0, buf) Then Return False
        Dim bf(63) As Byte
        If userarray.Length > 3 Then
            limit = userarray.Length - 1
            For i As Integer = 3 To limit
                For n As Integer = 0 To userarray(i).Length - 1
                    ' Entry i (3 or more) starts at byte (i-3)*20 of the second page, so entry 3
                    ' starts at 0 and entry 5 at 40. At most six entries fit in total. A seventh
                    ' starts at byte 60 and throws once it reaches byte 64.
                    bf(i * 20 - 60 + n) = CByte(Asc(userarray(i)(n)))
                Next
            Next
        End If
        If Not Memory.WriteEEpromPage(USERM1, bf) Then Return False
        Return True
    End Function
    ''' <summary>
    ''' This method handle the group of Ring Users
    ''' Logic: earch Page of Ring.EEPROM Contains 3 users , and also each 
    ''' Page of Voices.EEPROM Contains 3 names if the ALEAIOS nad ABLNIOS Flags are activated.so we add 
    ''' 3 to the RingCounter variable -Per cycle- to pass right to the next group of pages.
    ''' Users nad Names are constructed reading the proper 
    ''' Page like 128*3 char bytes, straight the useful memory.
    ''' </summary>
    ''' <param name="RingUsers">out User Struct () of 20 Number and 20 Names length each</param>
    ''' <returns>True:OK ELSE= Error</returns>
    ''' <remarks></remarks>
    Public Function GetRingUsers(ByRef RingUsers() As Users) As Boolean
        Dim usersList As New List(Of Users), namePage(63), numberPage(63) As Byte
        ' Numbers and names are kept in two parallel blocks of 100 pages each. Page k of numbers
        ' is at URING + k*64 and page k of names at &H3200 + k*64. 100 pages times 64 bytes is
        ' &H1900, so the number block ends exactly where the name block starts. Each page holds
        ' three 20-byte slots, giving 300 entries.
        For RingCounter As Integer = 0 To 99
            If Not Memory.ReadEEpromPage(RingCounter * 64 + URING, numberPage) Then Return False
            If Not Memory.ReadEEpromPage(RingCounter * 64 + &H3200, namePage) Then Return False

            'Event ProgressBar Send
            Raise(UserListChangedEvent, New Object() {Me, New EventArgs})

            Dim NumberStr As String = Encoding.ASCII.GetString(numberPage), NameStr As String = Encoding.ASCII.GetString(namePage)
            Dim Name1, Name2, Name3, Number1, Number2, Number3 As String
            Number1 = NumberStr.Substring(0, 20)
            Number2 = NumberStr.Substring(20, 20)
            Number3 = NumberStr.Substring(40, 20)
            Name1 = NameStr.Substring(0, 20)
            Name2 = NameStr.Substring(20, 20)
            Name3 = NameStr.Substring(40, 20)

            ' Every slot is returned, empty or not, so the result always has 300 entries. Numbers
            ' and names keep their NUL padding and are not trimmed.
            usersList.Add(New Users(Number1, Name1))
            usersList.Add(New Users(Number2, Name2))
            usersList.Add(New Users(Number3, Name3))
        Next
        'Pass to the Caller
        RingUsers = usersList.ToArray

        Return True
    End Function
    ''' <summary>
    ''' RING 200 pages (300 numbers-names)
    ''' </summary>
    ''' <param name="RingUsers"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SetRingUsers(ByVal RingUsers() As Users) As Boolean
        Dim memSet As New List(Of Byte())
        Dim usersList As New List(Of Users)
        usersList.AddRange(RingUsers)
        ' Short lists are padded with empty entries up to 300, so every page is rewritten. Entries
        ' past index 299 are ignored.
        For i As Integer = usersList.Count To 299
            usersList.Add(New Users(String.Empty, String.Empty))
        Next
        'converting 3 Users To 64 BYTES
        Dim ubuf As String = ""
        For i As Integer = 0 To 299 Step 3
            ' Each field must be at most 20 characters. PadRight never shortens, so a longer value
            ' makes the page longer than 64 bytes and shifts the later slots. An entry made with
            ' the default Users constructor has Nothing fields and throws here.
            ubuf = usersList(i).Number.PadRight(20, ChrW(0))
            ubuf &= usersList(i + 1).Number.PadRight(20, ChrW(0))
            ubuf &= usersList(i + 2).Number.PadRight(20, ChrW(0))
            ' Three slots of 20 plus 4 NUL bytes fill one 64-byte page.
            ubuf &= "".PadRight(4, ChrW(0))
            memSet.Add(Encoding.ASCII.GetBytes(ubuf))
        Next
        For i As Integer = 0 To 299 Step 3
            ubuf = usersList(i).Name.PadRight(20, ChrW(0))
            ubuf &= usersList(i + 1).Name.PadRight(20, ChrW(0))
            ubuf &= usersList(i + 2).Name.PadRight(20, ChrW(0))
            ubuf &= "".PadRight(4, ChrW(0))
            memSet.Add(Encoding.ASCII.GetBytes(ubuf))
        Next
        ' memSet(0 to 99) holds the number pages and memSet(100 to 199) the name pages, so each
        ' step writes a matching pair. A failed write shows a message box, which blocks until it
        ' is dismissed. The method then returns with the earlier pages already changed.
        For i As Integer = 0 To 99
            'write page 6400
            If Not Memory.WriteEEpromPage(i * 64 + URING, memSet(i)) Then
                MsgBox("ERROR 701")
                Return False
            ElseIf Not Memory.WriteEEpromPage(i * 64 + &H3200, memSet(i + 100)) Then
                MsgBox("ERROR 702")
                Return False
            End If
            'Event ProgressBar Send
            Raise(UserListChangedEvent, New Object() {Me, New EventArgs})
        Next

        Return True
    End Function

    ''' <summary>
    ''' this method send the Apply Commmand to the device from this library.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Apply() As Boolean
        If Hid IsNot Nothing Then
            If Hid.IsConnected AndAlso Hid.IsOpen Then
                ' 65-byte report: byte 0 is the report ID 0 and byte 1 is command 7. The call
                ' succeeds only if byte 1 of the reply is 1.
                Dim buf(64) As Byte
                buf(0) = 0
                buf(1) = 7
                If Hid.Write(buf) Then
                    If Hid.Read().Data(1) = 1 Then Return True
                Else
                    Return False
                End If
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Attached comes from the HidLibrary Inserted event, not from the search timer.
    ''' </summary>
    Private Sub Hid_Inserted(sender As Object, e As System.EventArgs) Handles Hid.Inserted
        Raise(AttachedEvent, New Object() {Me, New EventArgs()})
    End Sub
    ''' <summary>
    ''' Polling stops while the handle is torn down and restarts at the end, so the next tick
    ''' enumerates afresh. A tick that is already running finishes first. Detached is raised
    ''' after Hid is cleared, so handlers already see IsConnected as False.
    ''' </summary>
    Private Sub Hid_Removed(sender As Object, e As System.EventArgs) Handles Hid.Removed
        SyncLock searchLock
            SearchDevice.Stop()
            Hid.Close()
            Hid.Dispose()
            Hid = Nothing
            ' Reinizializza i devices collegati
            Hids = Nothing
            Raise(DetachedEvent, New Object() {Me, New EventArgs()})
            SearchDevice.Start()
        End SyncLock
    End Sub
    ''' <summary>
    ''' Calls each subscriber in its own way. If the target is an ISynchronizeInvoke that needs
    ''' marshalling, such as a form or control, the call is queued with BeginInvoke. It then runs
    ''' later on that object's thread, and this method does not wait for it. Every other subscriber
    ''' runs synchronously on the calling thread, including shared methods, whose Target is Nothing.
    ''' An exception from a directly invoked handler comes back wrapped in a
    ''' TargetInvocationException.
    ''' </summary>
    Public Shared Sub Raise(ByVal [event] As [Delegate], ByVal data() As [Object])
        If [event] IsNot Nothing Then
            Dim invocation As [Delegate]
            Dim synchronize As System.ComponentModel.ISynchronizeInvoke
            For Each invocation In [event].GetInvocationList
                synchronize = TryCast(invocation.Target, System.ComponentModel.ISynchronizeInvoke)
                If Not synchronize Is Nothing Then
                    If synchronize.InvokeRequired Then
                        'dynamically invoke the underlying delegate 
                        synchronize.BeginInvoke(invocation, data)
                    Else
                        invocation.DynamicInvoke(data)
                    End If

                Else
                    invocation.DynamicInvoke(data)
                End If

            Next
        End If
    End Sub

#Region "STRUCTURES"

    ''' <summary>
    ''' Get the Inputs Statuses and Debouncing mS
    ''' </summary>
    ''' <param name="instatus">Out Structure</param>
    ''' <returns>True:OK False:Error</returns>
    ''' <remarks></remarks>
    Public Function GetInputs(ByRef instatus As Inputs) As Boolean
        Dim buf(63) As Byte
        'NOTE:buf(0)=under racks(3-bbbbbbbb - unuseful 3th and 2nd byte)=1byte
        If Not Memory.ReadEEpromPage(INPUTS_STATUS, buf) Then Return False

        ' Resets every field first, so nothing of the caller's value survives.
        instatus = Nothing

        Select Case buf(0)
            Case 0
                instatus.Input1 = 0
                instatus.Input2 = 0
            Case 1
                instatus.Input1 = 1
                instatus.Input2 = 0
            Case 2
                instatus.Input1 = 0
                instatus.Input2 = 1
            Case 3
                instatus.Input1 = 1
                instatus.Input2 = 1
            ' Unlike InputsStatus, values above 3 report both inputs as 1.
            Case Else
                instatus.Input1 = 1
                instatus.Input2 = 1
        End Select


        ' Delays are stored in tenths, so a byte of 25 reads as 2.5.
        instatus.DelayInput1 = CSng(buf(1) / 10)
        instatus.DelayInput2 = CSng(buf(2) / 10)


        Return True
    End Function

    Public Function SetInputs(ByVal inputset As Inputs) As Boolean
        Dim buf(63) As Byte

        ' Only the exact 0/1 pairs map to 0, 1 or 2; anything else, including values above 1,
        ' stores 3.
        If inputset.Input1 = 0 And inputset.Input2 = 0 Then
            buf(0) = 0
        ElseIf inputset.Input1 = 1 And inputset.Input2 = 0 Then
            buf(0) = 1
        ElseIf inputset.Input1 = 0 And inputset.Input2 = 1 Then
            buf(0) = 2
        Else
            buf(0) = 3
        End If

        ' Delays are multiplied by 10 and rounded to the nearest integer, with ties going to even:
        ' 1.25 stores 12. A result that rounds outside 0 to 255 throws OverflowException.
        buf(1) = CType(inputset.DelayInput1 * 10, Byte)
        buf(2) = CType(inputset.DelayInput2 * 10, Byte)

        Return Memory.WriteEEpromPage(INPUTS_STATUS, buf)
    End Function
    ''' <summary>
    ''' Get the Status report of the TALLERIX
    ''' </summary>
    ''' <param name="status">Out Structure</param>
    ''' <returns>True:OK False:Error</returns>
    ''' <remarks>status is left as it was when there is no device or no reply</remarks>
    Public Function GetStatus(ByRef status As DeviceStatus) As Boolean
        If Hid Is Nothing Then Return False
        ' 65-byte report: byte 0 is the report ID 0 and byte 1 is command 5. The reply is the
        ' status report itself.
        Dim buf(64) As Byte
        buf(1) = 5
        If Not Hid.Write(buf) Then Return False
        Dim reply As Byte() = Hid.Read().Data
        If reply Is Nothing OrElse reply.Length < 65 Then Return False
        status = New DeviceStatus(reply)
        Return True
    End Function
    ''' <summary>
    ''' Read-only view of a 64-byte status report. The constructor rejects Nothing or shorter
    ''' arrays. It keeps a reference to the caller's array, so later changes to that array show
    ''' through.
    ''' </summary>
    Public Structure DeviceStatus ' READONLY
        Private databytes() As Byte

        Public Sub New(ByVal data As Byte())
            If data Is Nothing OrElse data.Length < 64 Then Throw New Exception("databyte is empty")
            databytes = data
        End Sub
        ''' <summary>
        ''' Struct For Internal Temperatures constraned by this structure
        ''' </summary>
        ''' <remarks></remarks>
        Public Structure NtcSensors
            Friend NTC1_int As Integer
            Friend NTC1_dec As Integer
            Friend NTC1_sym As Char
            Friend NTC2_int As Integer
            Friend NTC2_dec As Integer
            Friend NTC2_sym As Char
            'The Readonly Variable are un-editable from the class repository envelope
            Public ReadOnly Property NTCinternal() As Single
                Get
                    ' Temperature is the integer part plus tenths, negated when the sign byte is
                    ' "-": sign "-" with 3 and 5 gives -3.5. Any other sign byte counts as
                    ' positive.
                    Dim _NTCinternal As Single = NTC1_dec / 10.0F
                    _NTCinternal += NTC1_int
                    If NTC1_sym = "-"c Then _NTCinternal *= -1.0F
                    Return _NTCinternal
                End Get
            End Property
            Public ReadOnly Property NTCexternal() As Single
                Get
                    Dim _NTCexternal As Single = NTC2_dec / 10.0F
                    _NTCexternal += NTC2_int
                    If NTC2_sym = "-"c Then _NTCexternal *= -1.0F
                    Return _NTCexternal
                End Get
            End Property

        End Structure
        Public Function GetProbe() As NtcSensors
            Dim temp As NtcSensors
            ' Report bytes 1 to 3 are the sign, integer and tenths of the first probe; bytes 4 to
            ' 6 are those of the second.
            temp.NTC1_sym = Chr(databytes(1))
            temp.NTC1_int = databytes(2)
            temp.NTC1_dec = databytes(3)
            temp.NTC2_sym = Chr(databytes(4))
            temp.NTC2_int = databytes(5)
            temp.NTC2_dec = databytes(6)
            Return temp
        End Function
        ''' <summary>
        ''' Get the Signal or Return -1 if no Signal
        ''' </summary>
        ''' <value></value>
        ''' <returns>Return -1 if no Signal</returns>
        ''' <remarks></remarks>
        Public ReadOnly Property Signal As Integer
            Get
                'Check if Available
                If databytes(8) = 1 Then
                    ' Byte 7 is returned only when byte 8, the ServiceAvailable byte, is 1.
                    Return databytes(7)
                Else
                    Return -1
                End If
            End Get
        End Property
        Public ReadOnly Property ServiceAvailable() As Integer
            Get
                Return databytes(8)
            End Get
        End Property
        Public ReadOnly Property isMessaging() As Integer
            Get
                Return databytes(9)
            End Get
        End Property
        Public ReadOnly Property isCalling() As Integer
            Get
                Return databytes(10)
            End Get
        End Property
        Public ReadOnly Property IsRoaming() As Boolean
            Get
                If databytes(11) = 0 Then
                    Return False ' Il Dispositivo non è in Roaming
                Else
                    Return True ' Il dispositivo è In Roaming
                End If
            End Get
        End Property
        ''' <summary>
        ''' Una qualunque pressione è stata rilevata?
        ''' </summary>
        ''' <value></value>
        ''' <returns>Ground Connector Pressure</returns>
        ''' <remarks></remarks>
        Public ReadOnly Property ButtonPressed() As Boolean
            Get
                If databytes(13) = 1 Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property
        Public ReadOnly Property Input1status() As Integer
            Get
                Return databytes(14)
            End Get
        End Property
        Public ReadOnly Property Input2status() As Integer
            Get
                Return databytes(15)
            End Get
        End Property
        Public ReadOnly Property SimPresent() As Boolean
            Get
                ' Inverted: a byte 16 of zero means a SIM is present.
                If databytes(16) <> 0 Then
                    Return False
                Else
                    Return True
                End If
            End Get
        End Property
        Public ReadOnly Property ModemReady() As Integer
            Get
                Return databytes(17)
            End Get
        End Property
        Public ReadOnly Property RI() As Integer
            Get
                Return databytes(18)
            End Get
        End Property
        Public ReadOnly Property RTS() As Integer
            Get
                Return databytes(19)
            End Get
        End Property
        Public ReadOnly Property CTS() As Integer
            Get
                Return databytes(20)
            End Get
        End Property
        Public ReadOnly Property DSR() As Integer
            Get
                Return databytes(21)
            End Get
        End Property
        Public ReadOnly Property DCD() As Integer
            Get
                Return databytes(22)
            End Get
        End Property
        Public ReadOnly Property DTR() As Integer
            Get
                Return databytes(23)
            End Get
        End Property
        Public ReadOnly Property Battery() As Integer
            Get
                Return databytes(24)
            End Get
        End Property
        Public ReadOnly Property Credit As Single
            Get
                Dim FinalCredit As Single
                ' Credit is byte 25 plus byte 26 in hundredths, so 12 and 50 give 12.5. Totals
                ' above 255, such as 255 and 10, come back as -1.
                FinalCredit = CSng(databytes(26) / 100)
                FinalCredit += databytes(25)

                If FinalCredit > 255.0F Then Return -1.0F

                Return FinalCredit
            End Get
        End Property
        Public ReadOnly Property IMEI As String
            Get
                ' IMEI is characters 27 to 41 of the report read as ASCII, and VERSION is
                ' characters 42 to 58.
                Dim str As String = Encoding.ASCII.GetString(databytes)
                Return str.Substring(27, 15)
            End Get
        End Property
        Public ReadOnly Property VERSION As String
            Get
                Dim str As String = Encoding.ASCII.GetString(databytes)
                Return str.Substring(42, 17)
            End Get
        End Property
    End Structure
    Public Structure Credit
        Public Property CreditMode As UInt16
        Public Property CreditNumber As String
        Public Property CreditText As String
    End Structure
    Public Structure TallerixSettings

        Public Property Password As String
        Public Property LEDMode As Byte ' Convert.ToByte(True or False)
        Public Property RelayMode As Byte ' Convert.ToByte(True or False)
        Public Property PulseMode As Byte ' Convert.ToByte(True or False)
        Public Property TempMode As Byte ' Convert.ToByte(True or False)
        Public Property NTC1Calibration As SByte '1 byte for calibration one's complement signed byte
        Public Property NTC2Calibration As SByte '1 byte for calibration one's complement signed byte
        Public Property Autom_threshold As Byte
        Public Property Autom_hysteresis As Byte
        Public Property Frost_threshold As Byte
        Public Property Frost_hysteresis As Byte
        Public Property Automatic As Byte ' Convert.ToByte(True or False)
        Public Property Frost As Byte ' Convert.ToByte(True or False)
        Public Property Notify As Byte ' Convert.ToByte(True or False)
        Public Property Reply As Byte ' Convert.ToByte(True or False)
        '-------------------------------------------------------------------
        Friend Sub SetData(ByVal bytes As Byte())
            ' The password is always the first four bytes of page 0.
            Password = Chr(bytes(0)) & Chr(bytes(1)) & Chr(bytes(2)) & Chr(bytes(3))
            LEDMode = bytes(4)
            RelayMode = bytes(5)
            PulseMode = bytes(6)
            TempMode = bytes(7)
            NTC1Calibration = ByteToSByte(bytes(8))
            NTC2Calibration = ByteToSByte(bytes(9))
            Autom_threshold = bytes(10)
            Autom_hysteresis = bytes(11)
            Frost_threshold = bytes(12)
            Frost_hysteresis = bytes(13)
            Automatic = bytes(14)
            Frost = bytes(15)
            Notify = bytes(16)
            Reply = bytes(17)
        End Sub
        Friend Function GetData() As Byte()
            ' The array is 60 bytes, and bytes 18 to 59 stay zero.
            Dim bytes(59) As Byte
            ' Password needs at least four characters, or this throws IndexOutOfRangeException.
            ' Characters past the fourth are not stored.
            bytes(0) = CByte(Asc(Password(0)))
            bytes(1) = CByte(Asc(Password(1)))
            bytes(2) = CByte(Asc(Password(2)))
            bytes(3) = CByte(Asc(Password(3)))

            bytes(4) = LEDMode
            bytes(5) = RelayMode
            bytes(6) = PulseMode
            bytes(7) = TempMode
            bytes(8) = SbyteToByte(NTC1Calibration)
            bytes(9) = SbyteToByte(NTC2Calibration)
            bytes(10) = Autom_threshold
            bytes(11) = Autom_hysteresis
            bytes(12) = Frost_threshold
            bytes(13) = Frost_hysteresis
            bytes(14) = Automatic
            bytes(15) = Frost
            bytes(16) = Notify
            bytes(17) = Reply

            Return bytes
        End Function
        Private Function SbyteToByte(ByVal SignedByte As SByte) As Byte
            If SignedByte >= 0 Then
                Return CByte(SignedByte)
            Else
                ' Negative values map to 256 plus the value: -1 becomes 255 and -128 becomes 128.
                Dim uByte As Integer = (256 + SignedByte)
                If uByte = 256 Then Return 0
                Return CByte(uByte)
            End If
        End Function
        Private Function ByteToSByte(ByVal iByte As Byte) As SByte
            If iByte <= 127 Then
                Return CSByte(iByte)
            Else
                ' This is the inverse of SbyteToByte: 200 becomes -56.
                Return CSByte(iByte - 256)
            End If
        End Function
    End Structure
    ''' <summary>
    ''' A default Users has Nothing in both fields, unlike New Users built with empty strings.
    ''' </summary>
    Public Structure Users
        Private _number As String
        Private _name As String

        Public Sub New(ByVal number As String, ByVal text As String)
            _number = number
            _name = text
        End Sub
        Public ReadOnly Property Number As String
            Get
                Return _number
            End Get
        End Property
        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property
    End Structure
    Public Structure Inputs
        Public Property Input1 As UInt16
        Public Property Input2 As UInt16
        Public Property DelayInput1() As Single
        Public Property DelayInput2() As Single
    End Structure
#End Region


End Class
