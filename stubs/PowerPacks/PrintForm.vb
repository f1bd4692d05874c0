' Stands in for PrintForm of the PowerPacks (Microsoft.VisualBasic.PowerPacks.Printing, the
' project's RootNamespace), which is not served here. Only the members Form1 uses: Print captures
' the whole window as an image and prints it through System.Drawing.Printing.
Public Class PrintForm
    Inherits Component

    Public Enum PrintOption
        FullWindow
    End Enum

    Public Property DocumentName As String
    Public Property Form As System.Windows.Forms.Form
    Public Property PrintAction As PrintAction
    ' Nothing prints with the default printer's settings.
    Public Property PrinterSettings As PrinterSettings
    ' Kept only: Form1 sets it to Nothing and prints to the printer.
    Public Property PrintFileName As String

    Public Sub New(container As IContainer)
        container.Add(Me)
    End Sub

    ' One page: the window's image at the top left of the margins, shrunk to fit them.
    ' PrintToPreview shows a preview dialog, else it prints.
    Public Sub Print(printForm As System.Windows.Forms.Form, printFlags As PrintOption)
        ' Taken from the screen, as Mono's DrawToBitmap leaves out the child controls. Mono places
        ' a window at its client area and knows no frame a window manager draws, so the whole
        ' window it knows is the client area. A dialog just closed is first cleared from the screen.
        Application.DoEvents()
        Using image As New Bitmap(printForm.ClientSize.Width, printForm.ClientSize.Height), doc As New PrintDocument
            printForm.Refresh()
            Using g = Graphics.FromImage(image)
                g.CopyFromScreen(printForm.PointToScreen(Point.Empty), Point.Empty, image.Size)
            End Using
            doc.DocumentName = DocumentName
            If PrinterSettings IsNot Nothing Then
                doc.PrinterSettings = PrinterSettings
                doc.DefaultPageSettings = PrinterSettings.DefaultPageSettings
            End If
            AddHandler doc.PrintPage,
                Sub(sender, e)
                    Dim m = e.MarginBounds
                    Dim scale = Math.Min(1, Math.Min(m.Width / image.Width, m.Height / image.Height))
                    e.Graphics.DrawImage(image, m.Left, m.Top, CSng(image.Width * scale), CSng(image.Height * scale))
                End Sub
            If PrintAction = PrintAction.PrintToPreview Then
                Using preview As New PrintPreviewDialog With {.Document = doc}
                    preview.ShowDialog()
                End Using
            Else
                doc.Print()
            End If
        End Using
    End Sub

End Class
