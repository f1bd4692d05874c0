''' <summary>
''' Asks for a phone number and a name; the caller sets its texts before showing it. Both
''' fields take at most 20 characters, the size of the device's slots.
''' </summary>
Public Class RinguserDialog

    Property PhoneNumber As String
        Get
            Return TextBox1.Text
        End Get
        Set(ByVal value As String)
            TextBox1.Text = value
        End Set
    End Property

    Property PhoneName As String
        Get
            Return TextBox2.Text
        End Get
        Set(ByVal value As String)
            TextBox2.Text = value
        End Set
    End Property
End Class
