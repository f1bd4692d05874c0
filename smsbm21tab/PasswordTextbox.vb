''' <summary>
''' 4-character Password Textbox, padded with zeros
''' </summary>
Public Class PasswordTextbox

    Private Sub PasswordTextbox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Letters, digits and control keys such as Backspace pass through; any other character is
        ' dropped by marking the key handled.
        If Char.IsLetterOrDigit((e.KeyChar)) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub PasswordTextbox_Leave(sender As Object, e As System.EventArgs) Handles Me.Leave
        ConfirmText()
    End Sub

    Private Sub ConfirmText()
        Dim ret(3) As Char
        ret(0) = "0"c
        ret(1) = "0"c
        ret(2) = "0"c
        ret(3) = "0"c
        ' Typed characters overwrite the zeros from the left, so "12" becomes "1200"; TextLength
        ' must stay at most 4, which MaxLength keeps for typed input.
        For a = 0 To TextLength - 1
            ret(a) = Text(a)
        Next
        Text = ret
        SelectAll()
    End Sub


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        Text = "0000"
        MaxLength = 4

    End Sub
End Class
