Imports System.Text
' The tests share the TALLERIX_DEVICE variable and the program's settings, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Form1 shown as the program shows it, over an emulated device whose image starts as a copy of
''' factorydefault.bin. Dialogs the tests open are answered from here: a file dialog gets FileName, the
''' user dialog gets Phone (number and name), a dialog with the button Press has it pressed, the others
''' are closed; each caption is kept in Dialogs.
''' </summary>
Friend Class Session
    Implements IDisposable
    Friend ReadOnly Image As String = Path.GetTempFileName()
    Friend ReadOnly Dialogs As New List(Of String)
    Friend FileName As String
    Friend Press As String
    Friend Phone As String()
    Friend Form As Form1
    Private WithEvents answer As New Timer With {.Interval = 200}

    Friend Sub New(Optional ByVal plugged As Boolean = True, Optional ByVal language As String = "/en")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "factorydefault.bin"), Image, True)
        If Not plugged Then File.Delete(Image)
        Environment.SetEnvironmentVariable("TALLERIX_DEVICE", Image)
        Global.smsbm21tab.My.MySettingsProperty.Settings.Localized = language
        Form = New Form1
        Form.Show()
        answer.Start()
        If plugged Then WaitRead()
    End Sub

    ''' <summary>
    ''' Waits until the device's configuration has been read into the tabs.
    ''' </summary>
    Friend Sub WaitRead()
        ' Update takes the inputs from the last status, so the first status is awaited too.
        Assert.True(Pump(Function() Form.PanelPrincipale.Visible AndAlso Form.ButtonRead.Visible AndAlso Form.Label4.Text <> ""))
    End Sub

    ''' <summary>
    ''' Makes the unit ring and waits until the monitor is busy with the ring, which takes it a
    ''' second.
    ''' </summary>
    Friend Sub Ring()
        Dim report(64) As Byte
        report(18) = 1
        File.WriteAllBytes(Image & ".status", report)
        Assert.True(Pump(Function() Form.BackgroundMonitor.IsBusy))
        Assert.True(Pump(Function() Not Form.BackgroundMonitor.IsBusy))
        Assert.True(Pump(Function() Form.BackgroundMonitor.IsBusy))
    End Sub

    Friend Function Pump(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 20) As Boolean
        Dim limit As Date = Now.AddSeconds(seconds)
        Do Until done() OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return done()
    End Function

    Friend Function Page(ByVal address As Integer, Optional ByVal length As Integer = 64) As Byte()
        Return File.ReadAllBytes(Image).Skip(address).Take(length).ToArray()
    End Function

    Friend Function Text(ByVal address As Integer) As String
        Return Encoding.ASCII.GetString(Page(address)).TrimEnd(ChrW(0))
    End Function

    Private Sub answer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answer.Tick
        For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If dialog Is Form Then Continue For
            Dialogs.Add(dialog.Text)
            Dim names = Controls(dialog).OfType(Of ComboBox).Where(Function(c) c.Visible AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).ToArray()
            Dim ok = Controls(dialog).OfType(Of Button).FirstOrDefault(Function(b) {"Open", "Save", Press}.Contains(b.Text.Replace("&", "")))
            If FileName IsNot Nothing AndAlso names.Length > 0 Then names.Last().Text = FileName
            Dim user = TryCast(dialog, RinguserDialog)
            If user IsNot Nothing AndAlso Phone IsNot Nothing Then
                user.PhoneNumber = Phone(0)
                user.PhoneName = Phone(1)
            End If
            If ok IsNot Nothing AndAlso (FileName IsNot Nothing OrElse Press IsNot Nothing) Then
                ' Answered after this tick, so a box the answer opens is answered by the next.
                dialog.BeginInvoke(New MethodInvoker(AddressOf ok.PerformClick))
            Else
                dialog.BeginInvoke(New MethodInvoker(AddressOf dialog.Close))
            End If
        Next
    End Sub

    Friend Shared Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Boxes that the workers still open, as when a test fails midway, are answered meanwhile.
        Pump(Function() Not (Form.BackgroundRead.IsBusy Or Form.BackgroundMonitor.IsBusy Or Form.BackgroundSyncro.IsBusy Or Form.BackgroundLoadFile.IsBusy Or Form.BackgroundSaveFile.IsBusy))
        answer.Stop()
        Form.Dispose()
        File.Delete(Image & ".status")
        File.Delete(Image)
    End Sub
End Class
