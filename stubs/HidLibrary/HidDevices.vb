' Stand-in for the HidLibrary package's HidDevices (device enumeration). Its one device is an
' emulated TALLERIX.006 whose EEPROM is the image file named by TALLERIX_DEVICE.
Public Class HidDevices
    Public Shared Function Enumerate(ByVal vendorId As Integer, ByVal productId As Integer) As HidDevice()
        Dim image As String = Environment.GetEnvironmentVariable("TALLERIX_DEVICE")
        If vendorId <> 1240 OrElse productId <> 64045 OrElse String.IsNullOrEmpty(image) OrElse Not File.Exists(image) Then Return New HidDevice() {}
        Return {New HidDevice(image, "TALLERIX.006 emulated")}
    End Function
End Class
