' Stand-in for the HidLibrary package's HidDevice and HidDeviceData, and for the TALLERIX.006 unit
' itself: the device path is an EEPROM image file (32 KiB) that the protocol of PROJECT.md reads
' and writes. The device is plugged while the file exists; a timer polls for its removal.
Public Class HidDevice
    Implements IDisposable
    Private Const SIZE As Integer = 32768
    Public Enum DeviceMode
        NonOverlapped = 0
        Overlapped = 1
    End Enum
    Public Class HidDeviceAttributes
        Public ReadOnly Property Version As Integer = 1
    End Class
    Public Event Inserted As EventHandler
    Public Event Removed As EventHandler
    Public ReadOnly Property DevicePath As String
    Public ReadOnly Property Description As String
    Public ReadOnly Property ProductName As String = "TALLERIX.006"
    Public ReadOnly Property Manufacturer As String = "TALLERIX (emulated)"
    Public ReadOnly Property SerialNumber As String = "0001"
    Public ReadOnly Property Attributes As New HidDeviceAttributes
    Public ReadOnly Property IsOpen As Boolean
    Private watch As Threading.Timer
    Private gone As Integer
    Private reply As Byte() = {}

    Public Sub New(ByVal devicePath As String, ByVal description As String)
        _DevicePath = devicePath
        _Description = description
    End Sub

    Public ReadOnly Property IsConnected As Boolean
        Get
            Return File.Exists(DevicePath)
        End Get
    End Property

    Public Sub Open(ByVal readMode As DeviceMode, ByVal writeMode As DeviceMode)
        _IsOpen = True
        watch = New Threading.Timer(AddressOf Poll, Nothing, 50, 50)
        RaiseEvent Inserted(Me, EventArgs.Empty)
    End Sub

    ' Removed is raised once, when the image file is gone while the handle is open.
    Private Sub Poll(ByVal state As Object)
        If IsOpen AndAlso Not IsConnected AndAlso Threading.Interlocked.Exchange(gone, 1) = 0 Then RaiseEvent Removed(Me, EventArgs.Empty)
    End Sub

    Public Sub Close()
        _IsOpen = False
        If watch IsNot Nothing Then watch.Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Close()
    End Sub

    ' Byte 0 is the report ID, byte 1 the command, bytes 2-3 the address (high, low). Refused
    ' addresses and a missing device return False.
    Public Function Write(ByVal data As Byte()) As Boolean
        reply = New Byte(64) {}
        If Not IsOpen OrElse Not IsConnected Then Return False
        Dim address As Integer = data(2) * 256 + data(3)
        Select Case data(1)
            Case 1, 2
                Dim length As Integer = If(data(1) = 1, 64, 32)
                If address + length > SIZE Then Return False
                Using f As New FileStream(DevicePath, FileMode.Open)
                    f.Position = address
                    If data(1) = 1 Then
                        f.Read(reply, 1, 64)
                    Else
                        f.Write(data, 4, 32)
                        reply(1) = 1
                    End If
                End Using
            Case 5
                If File.Exists(DevicePath & ".status") Then
                    Dim status As Byte() = File.ReadAllBytes(DevicePath & ".status")
                    Array.Copy(status, reply, Math.Min(status.Length, 65))
                End If
            Case 7
                reply(1) = 1
        End Select
        Return True
    End Function

    Public Function Read() As HidDeviceData
        Return New HidDeviceData With {.Data = reply}
    End Function
End Class

Public Class HidDeviceData
    Public Property Data As Byte()
End Class
