''' <summary>
''' SMS text box: length, lines and scroll bars are set where Form1 places it
''' </summary>
Public Class SmsTextbox

End Class
