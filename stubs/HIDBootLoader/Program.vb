' Stands in for HIDBootLoader.exe, the vendor's firmware flasher for the device, which cannot be
' had here. Tools > Firmware update starts it; this one only opens a window saying what it is.
Module Program

    Sub Main()
        Dim window As New Form With {.Text = "HIDBootLoader", .ClientSize = New Size(420, 100)}
        window.Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
            .Text = "This program stands in for the device's firmware flasher (HIDBootLoader.exe), which is not available here."})
        Application.Run(window)
    End Sub

End Module
