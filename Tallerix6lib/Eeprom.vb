Option Strict On
Option Explicit On
Imports System.Text
Imports HidLibrary
' Protocol of the TALLERIX.006 (65-byte reports, byte 0 report ID 0, byte 1 the command):
' - 1 read page: bytes 2-3 the page address (high, low). Reply bytes 1-64: the page.
' - 2 write half page: bytes 2-3 the address (high, low), bytes 4-35 32 data bytes. Reply byte 1 = 1
'   when written. A 64-byte page is written as two half pages.
' - 3 reset (no reply). 5 status: reply bytes 0-64 are the status report. 7 apply: reply byte 1 = 1.

''' <summary>
''' Reads and writes 64-byte EEPROM pages. With no device every call returns False.
''' </summary>
Public Class Eeprom
    Private Hid As HidDevice

    Public Sub New(ByVal hid As HidDevice)
        Me.Hid = hid
    End Sub
    ''' <summary>
    ''' Sends one command with its address and 32 data bytes from data(offset), and returns the
    ''' reply, or Nothing when there is no device or the transfer fails.
    ''' </summary>
    Private Function Send(ByVal command As Byte, ByVal address As Integer, Optional ByVal data As Byte() = Nothing, Optional ByVal offset As Integer = 0) As Byte()
        If Hid Is Nothing Then Return Nothing
        Dim buf(64) As Byte
        buf(1) = command
        buf(2) = CByte((address >> 8) And &HFF)
        buf(3) = CByte(address And &HFF)
        If data IsNot Nothing Then Array.Copy(data, offset, buf, 4, 32)
        If Not Hid.Write(buf) Then Return Nothing
        Dim reply As Byte() = Hid.Read().Data
        If reply Is Nothing OrElse reply.Length < 65 Then Return Nothing
        Return reply
    End Function
    ''' <summary>
    ''' Fills the first 64 bytes of data with the page.
    ''' </summary>
    Public Function ReadEEpromPage(ByVal address As Integer, ByRef data As Byte()) As Boolean
        Dim reply As Byte() = Send(1, address)
        If reply Is Nothing Then Return False
        Array.Copy(reply, 1, data, 0, 64)
        Return True
    End Function
    ''' <summary>
    ''' Appends the page's ASCII text up to its first NUL.
    ''' </summary>
    Public Function ReadEEpromPage(ByVal address As Integer, ByRef text As String) As Boolean
        Dim page(63) As Byte
        If Not ReadEEpromPage(address, page) Then Return False
        text &= Encoding.ASCII.GetString(page).Split(ChrW(0))(0)
        Return True
    End Function
    ''' <summary>
    ''' Writes the page from data as two half pages. A shorter array is padded with zeros, and
    ''' bytes past 64 are not written.
    ''' </summary>
    Public Function WriteEEpromPage(ByVal address As Integer, ByVal data As Byte()) As Boolean
        Dim page(63) As Byte
        Array.Copy(data, page, Math.Min(data.Length, 64))
        For half As Integer = 0 To 32 Step 32
            Dim reply As Byte() = Send(2, address + half, page, half)
            If reply Is Nothing OrElse reply(1) <> 1 Then Return False
        Next
        Return True
    End Function
    ''' <summary>
    ''' Writes the text as ASCII padded with NULs to 64 bytes; an empty text clears the page.
    ''' </summary>
    Public Function WriteEEpromPage(ByVal address As Integer, ByVal text As String) As Boolean
        Return WriteEEpromPage(address, Encoding.ASCII.GetBytes(text.PadRight(64, ChrW(0))))
    End Function
End Class
