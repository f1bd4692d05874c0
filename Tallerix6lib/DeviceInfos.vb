Option Strict On
Option Explicit On
''' <summary>
''' Device Info filled by Tallerix.DeviceInfo from the Hid Properties
''' </summary>
Public Class DeviceInfos
    ''' <summary>
    ''' The fields are Friend, so code in this assembly can fill them, while callers outside it only
    ''' read them through the properties below.
    ''' </summary>
    Friend _Manufacturer As String
    Friend _ProductName As String
    Friend _SerialNumber As String
    Friend _Version As String

    ''' <summary>
    ''' Each getter returns its field as is, so a field never assigned yields Nothing rather than an
    ''' empty string.
    ''' </summary>
    Public ReadOnly Property Manufacturer() As String
        Get
            Return _Manufacturer
        End Get
    End Property
    Public ReadOnly Property ProductName() As String
        Get
            Return _ProductName
        End Get
    End Property
    Public ReadOnly Property SerialNumber() As String
        Get
            Return _SerialNumber
        End Get
    End Property
    Public ReadOnly Property Version() As String
        Get
            Return _Version
        End Get
    End Property
End Class
