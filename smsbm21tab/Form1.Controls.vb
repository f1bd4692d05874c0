' The form drives a USB-attached device through the Tallerix object. On load it picks a UI
' language. After that, Timer1 polls an attach flag set by the Attached and Detached events and
' starts BackgroundRead, BackgroundMonitor or SaveSyncro as needed. Configuration files of 32064
' bytes move to and from the device's EEPROM in 64-byte pages through BackgroundLoadFile and
' BackgroundSaveFile, with progress shown on TabPage6 while the selectors and buttons are
' disabled. Workers are started only after a UsbBusy check or WaitUsbFree. The TMODE and RMODE
' setters mirror a mode into combos and panels, and ValueChanged clears updated so Timer2 blinks
' ButtonSyncro.
Imports Tallerix6lib.Tallerix
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "VARIABILI"

#End Region

#Region "CONTROLLO FORM"


    ''' <summary>
    ''' A command-line switch overrides the stored language and is saved so it persists. With
    ''' nothing stored, the OS UI language decides, and English is used for any language other than
    ''' the four handled. For example, launching with "/fr" stores "/fr" and runs
    ''' FrToolStripMenuItem_Click.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Panel10.Visible = False
        Me.Text = My.Application.Info.ProductName & " USB MANAGER"

        'EXTERNAL COMMAND AND LANGUAGE MANAGER
        Dim localizer As String = Command()

        ' Command() returns the whole argument string, so only a single exact switch such as "/it"
        ' matches. Anything else leaves the stored choice unchanged.
        If localizer = "/it" Then
            My.Settings.Localized = "/it"
        ElseIf localizer = "/en" Then
            My.Settings.Localized = "/en"
        ElseIf localizer = "/fr" Then
            My.Settings.Localized = "/fr"
        ElseIf localizer = "/de" Then
            My.Settings.Localized = "/de"
        End If
        My.Settings.Save()

        Dim app As String = My.Settings.Localized
        Select Case app
            Case "/it"
                ItToolStripMenuItem_Click(sender, e)
            Case "/en"
                EnToolStripMenuItem_Click(sender, e)
            Case "/fr"
                FrToolStripMenuItem_Click(sender, e)
            Case "/de"
                DeToolStripMenuItem_Click(sender, e)
            ' Reached when the setting holds none of the four switches, for example on the very
            ' first run without arguments.
            Case Else
                Dim current As String = My.Computer.Info.InstalledUICulture.TwoLetterISOLanguageName
                Select Case current
                    Case "it"
                        ItToolStripMenuItem_Click(sender, e)
                    Case "en"
                        EnToolStripMenuItem_Click(sender, e)
                    Case "fr"
                        FrToolStripMenuItem_Click(sender, e)
                    Case "de"
                        DeToolStripMenuItem_Click(sender, e)
                    Case Else
                        EnToolStripMenuItem_Click(sender, e)
                End Select
        End Select

        ' The main panel is shown at startup only when Ctrl and Shift are both held. Otherwise it
        ' stays hidden until Timer1 sees the device attach.
        If My.Computer.Keyboard.CtrlKeyDown And My.Computer.Keyboard.ShiftKeyDown Then
            PanelPrincipale.Visible = True
        Else
            PanelPrincipale.Visible = False
        End If

        ComboBoxTmode.SelectedIndex = 0
        ComboBoxCmode.SelectedIndex = 0

        ' Timer1 is the polling loop that reacts to attach and detach and launches the background
        ' workers.
        Timer1.Start()

        ' The numeric controls are moved inside their labels at the origin, so each one sits over
        ' its label.
        LabelNumericAuto.Controls.Add(NumericAuto)
        NumericAuto.Location = New Size(0, 0)
        LabelNumericFrost.Controls.Add(NumericFrost)
        NumericFrost.Location = New Size(0, 0)
    End Sub

#End Region

#Region "CLICK BUTTON"

    ''' <summary>
    ''' Runs on both Checked and Enabled changes. The pulse SMS box is enabled only when the
    ''' feedback box is both enabled and checked. When the RMODE combo is at index 1 the box is left
    ''' alone, because the RMODE setter disables it explicitly for that mode.
    ''' </summary>
    Private Sub CheckBoxFeedback_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxFeedback.CheckedChanged, CheckBoxFeedback.EnabledChanged
        If ComboBoxRmode.SelectedIndex = 1 Then Return
        SmsTextboxPulse.Enabled = If(CheckBoxFeedback.Enabled, CheckBoxFeedback.Checked, False)
    End Sub

    ''' <summary>
    ''' Index -1 is forced back to 0, which raises the event again and applies case 0. Cases 1 and 2
    ''' give the same control state, and only case 3 enables the text field.
    ''' </summary>
    Private Sub ComboBoxCmode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxCmode.SelectedValueChanged
        Select Case ComboBoxCmode.SelectedIndex
            Case -1
                ComboBoxCmode.SelectedIndex = 0
            Case 0 'DISABILITA CONTROLLO CREDITO**************************
                TextBoxCreditNum.Enabled = False
                TextBoxCreditText.Enabled = False
                Toolcredit.Visible = False
            Case 1 'ABILITA CONTROLLO CREDITO NUMERICO********************
                TextBoxCreditNum.Enabled = True
                TextBoxCreditText.Enabled = False
                Toolcredit.Visible = True
            Case 2 'ABILITA CONTROLLO CREDITO PLAFOND*********************
                TextBoxCreditNum.Enabled = True
                TextBoxCreditText.Enabled = False
                Toolcredit.Visible = True
            Case 3 'ABILITA CONTROLLO CREDITO NUMERICO + ALFANUMERICO****
                TextBoxCreditNum.Enabled = True
                TextBoxCreditText.Enabled = True
                Toolcredit.Visible = True
        End Select
    End Sub


    ''' <summary>
    ''' The file must sit beside the executable and be exactly 32064 bytes. Any read or size error
    ''' shows the message and re-enables the controls.
    ''' </summary>
    Private Sub ButtonFactory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactory.Click
        Try
            Dim factory As Byte() = My.Computer.FileSystem.ReadAllBytes(My.Application.Info.DirectoryPath & "\factorydefault.bin")
            If factory.Length <> 32064 Then Throw New Exception("Invalid file!    check: " & factory.Length)
            'CONTROLLO BUFFER COMPLETATE
            DisabilitaControlli()
            SetTabPanel = TabPage6
            ' Progress is reported as the byte offset of each page, and the last offset is 32000
            ' (32000 + 64 = 32064). So 32000 is the highest value the bar must accept.
            ProgressBar1.Maximum = 32000
            ' Waits for the other workers to finish so the page writes never share the link with
            ' them.
            WaitUsbFree()
            BackgroundLoadFile.RunWorkerAsync(factory)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "File error!")
            AbilitaControlli()
        End Try
    End Sub

    Private Sub ButtonReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReset.Click
        Tallerix.Reset()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

    ''' <summary>
    ''' End stops the process at once, without raising the form's closing events.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExit.Click
        End

    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuPrint.Click
        ' The menu is hidden so it does not appear in the printed image. It is restored whether or
        ' not the dialog is accepted.
        MenuStrip1.Visible = False
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintForm1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintForm1.PrinterSettings.DefaultPageSettings.Landscape = True
            PrintForm1.Print(Me, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.FullWindow)
        End If
        MenuStrip1.Visible = True

    End Sub

    Private Sub CheckBoxCalibration_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxCalibration.CheckedChanged
        ' The two calibration controls are enabled and shown together with the checkbox. The same
        ' change also reaches ValueChanged and marks the settings as unsaved.
        Calibration1.Enabled = CheckBoxCalibration.Checked
        Calibration2.Enabled = CheckBoxCalibration.Checked
        Calibration1.Visible = CheckBoxCalibration.Checked
        Calibration2.Visible = CheckBoxCalibration.Checked
    End Sub


    ''' <summary>
    ''' When the selection moves, both the unchecked and the checked button raise this event, so
    ''' SetPanels runs twice with the same final result.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        SetPanels()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        SetPanels()
    End Sub


    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        SetPanels()
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton3.CheckedChanged
        SetPanels()
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        SetPanels()
    End Sub

    ''' <summary>
    ''' Shared by Panel10 and PanelEventi. It draws a large brace at the fixed client point (465,
    ''' 79) on every paint and disposes the font each time.
    ''' </summary>
    Private Sub Panel10_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel10.Paint, PanelEventi.Paint
        Using myFont As New Drawing.Font("Microsoft Sans Serif", 48)
            e.Graphics.DrawString("}", myFont, Brushes.Black, New PointF(465, 79))
        End Using
    End Sub

#End Region

#Region "BUTTON ENGINE"

    ''' <summary>
    ''' Counterpart of DisabilitaControlli, called when a transfer ends. It also returns to the tab
    ''' matching the checked radio button.
    ''' </summary>
    Private Sub AbilitaControlli()
        RadioButton1.Enabled = True
        RadioButton2.Enabled = True
        RadioButton3.Enabled = True
        RadioButton4.Enabled = True
        RadioButton5.Enabled = True
        ButtonRead.Enabled = True
        ButtonSyncro.Enabled = True

        ButtonRead.Visible = True
        ButtonSyncro.Visible = True
        SetPanels()
    End Sub

    ''' <summary>
    ''' Hides Read and Sync as well as disabling them, so they cannot start a second transfer while
    ''' one runs.
    ''' </summary>
    Private Sub DisabilitaControlli()
        RadioButton1.Enabled = False
        RadioButton2.Enabled = False
        RadioButton3.Enabled = False
        RadioButton4.Enabled = False
        RadioButton5.Enabled = False
        ButtonRead.Enabled = False
        ButtonSyncro.Enabled = False

        ButtonRead.Visible = False
        ButtonSyncro.Visible = False
    End Sub

    ''' <summary>
    ''' Returns the status strip to the no-signal state with default SIM and battery icons and no
    ''' alert, then resets the tabs.
    ''' </summary>
    Private Sub PulisciParametri()
        Signal(0)
        ToolSIM.Image = My.Resources.card_chip_silver
        ToolBattery.Image = My.Resources.battery
        ToolAlert.Image = Nothing
        ResetPanels()
    End Sub

    ''' <summary>
    ''' Checking RadioButton1 can raise SetPanels and select TabPage1, so TabPage6 is set last to
    ''' stay selected.
    ''' </summary>
    Sub ResetPanels()
        RadioButton1.Checked = True
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False
        RadioButton5.Checked = False
        SetTabPanel = TabPage6
    End Sub

    ''' <summary>
    ''' The checks are independent. If none is checked the tab is unchanged, and if several are, the
    ''' highest-numbered one wins.
    ''' </summary>
    Sub SetPanels()
        If RadioButton1.Checked Then SetTabPanel = TabPage1
        If RadioButton2.Checked Then SetTabPanel = TabPage2
        If RadioButton3.Checked Then SetTabPanel = TabPage3
        If RadioButton4.Checked Then SetTabPanel = TabPage4
        If RadioButton5.Checked Then SetTabPanel = TabPage5
    End Sub

    ''' <summary>
    ''' Levels -1 and 0 both show no signal with the error icon. Levels 1 to 5 show bars with the
    ''' blue icon. Any other value leaves both icons as they were.
    ''' </summary>
    Private Sub Signal(ByVal value As Integer)
        Select Case value
            Case -1
                ToolSignal.Image = My.Resources.signal0
                ToolOperator.Image = My.Resources.transmit_error
            Case 0
                ToolSignal.Image = My.Resources.signal0
                ToolOperator.Image = My.Resources.transmit_error
            Case 1
                ToolSignal.Image = My.Resources.signal1
                ToolOperator.Image = My.Resources.transmit_blue
            Case 2
                ToolSignal.Image = My.Resources.signal2
                ToolOperator.Image = My.Resources.transmit_blue
            Case 3
                ToolSignal.Image = My.Resources.signal3
                ToolOperator.Image = My.Resources.transmit_blue
            Case 4
                ToolSignal.Image = My.Resources.signal4
                ToolOperator.Image = My.Resources.transmit_blue
            Case 5
                ToolSignal.Image = My.Resources.signal5
                ToolOperator.Image = My.Resources.transmit_blue
        End Select
    End Sub

    ''' <summary>
    ''' The thermostat panel is disabled and its three checkboxes cleared when TMODE is 0 or RMODE
    ''' is 1 or 2. For example, TMODE 3 with RMODE 3 enables it. Both setters call this after
    ''' storing their value, so it always sees the newest pair.
    ''' </summary>
    Private Sub CheckThermostat()
        If TMODE = 0 Or RMODE = 1 Or RMODE = 2 Then
            PanelTermostato.Enabled = False
            CheckBoxAuto.Checked = False
            CheckBoxFrost.Checked = False
            CheckNotify.Checked = False
            boxTermostato.Text = string1
        Else
            PanelTermostato.Enabled = True
            boxTermostato.Text = string2
        End If
    End Sub

    ''' <summary>
    ''' True while any of the five workers runs. Every worker start in this form is guarded by this
    ''' or by WaitUsbFree.
    ''' </summary>
    Private Function UsbBusy() As Boolean
        If BackgroundMonitor.IsBusy Then Return True
        If BackgroundLoadFile.IsBusy Then Return True
        If BackgroundSaveFile.IsBusy Then Return True
        If BackgroundSyncro.IsBusy Then Return True
        If BackgroundRead.IsBusy Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Lets the window run until no worker uses the link. Timer1 starts no new poll meanwhile, and
    ''' nothing runs between the return and the caller's RunWorkerAsync.
    ''' </summary>
    Private Sub WaitUsbFree()
        Timer1.Stop()
        Do While UsbBusy()
            ' BackgroundWorker marks itself not busy when its completion is delivered on the UI
            ' thread, so messages must be pumped here or the loop would never end. Callers disable
            ' the buttons first, which limits what the pumped clicks can start.
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Stores the mode, then mirrors it into the combo and the sensor panels. 1 shows sensor 1
    ''' only, 2 shows sensor 2 only, and 3 and 4 show both with one label hidden. PanelEventi stays
    ''' enabled only for 0 and 1. An unknown value is still stored, but the combo shows 0 and the
    ''' panels are left as they were.
    ''' </summary>
    Public Property TMODE() As Integer
        Get
            Return _tmode
        End Get
        Set(ByVal value As Integer)
            _tmode = value
            Select Case value
                Case 0
                    ComboBoxTmode.SelectedIndex = 0
                    PanelSensor1.Visible = False
                    PanelSensor2.Visible = False
                    CheckBoxAuto.Checked = False
                    CheckBoxFrost.Checked = False
                    CheckNotify.Checked = False
                    PanelTermostato.Enabled = False
                    PanelEventi.Enabled = True
                Case 1
                    ComboBoxTmode.SelectedIndex = 1
                    PanelSensor1.Visible = True
                    PanelSensor2.Visible = False
                    LabelTermInt.Visible = True
                    LabelTermExt.Visible = True
                    PanelEventi.Enabled = True
                Case 2
                    ComboBoxTmode.SelectedIndex = 2
                    PanelSensor1.Visible = False
                    PanelSensor2.Visible = True
                    LabelTermInt.Visible = True
                    LabelTermExt.Visible = True
                    PanelEventi.Enabled = False
                Case 3
                    ComboBoxTmode.SelectedIndex = 3
                    PanelSensor1.Visible = True
                    PanelSensor2.Visible = True
                    LabelTermInt.Visible = True
                    LabelTermExt.Visible = False
                    PanelEventi.Enabled = False
                Case 4
                    ComboBoxTmode.SelectedIndex = 4
                    PanelSensor1.Visible = True
                    PanelSensor2.Visible = True
                    LabelTermInt.Visible = False
                    LabelTermExt.Visible = True
                    PanelEventi.Enabled = False
                Case Else
                    ComboBoxTmode.SelectedIndex = 0
            End Select
            CheckThermostat()
        End Set
    End Property
    ''' <summary>
    ''' Mode 0 disables the ring list and pulse controls. Modes 1 to 3 enable the ring list, and
    ''' only mode 2 enables the pulse delay. Disabling CheckBoxFeedback raises its EnabledChanged
    ''' handler, which clears the pulse SMS box in modes 0 and 3. An unknown value is stored but
    ''' shown as 0.
    ''' </summary>
    Public Property RMODE() As Integer
        Get
            Return _rmode
        End Get
        Set(ByVal value As Integer)
            _rmode = value
            Select Case value
                Case 0
                    ComboBoxRmode.SelectedIndex = 0
                    RingList1.Enabled = False
                    CheckBoxFeedback.Enabled = False
                    NumericPulseDelay.Enabled = False
                Case 1
                    ComboBoxRmode.SelectedIndex = 1
                    RingList1.Enabled = True
                    CheckBoxFeedback.Enabled = True
                    ' Needed because the feedback handler returns early while the combo is at
                    ' index 1 and so never disables the box itself.
                    SmsTextboxPulse.Enabled = False
                    NumericPulseDelay.Enabled = False
                Case 2
                    ComboBoxRmode.SelectedIndex = 2
                    RingList1.Enabled = True
                    CheckBoxFeedback.Enabled = True
                    ' Mode 2 follows the feedback checkbox directly, the same rule the feedback
                    ' handler applies.
                    SmsTextboxPulse.Enabled = CheckBoxFeedback.Checked
                    NumericPulseDelay.Enabled = True
                Case 3
                    ComboBoxRmode.SelectedIndex = 3
                    RingList1.Enabled = True
                    CheckBoxFeedback.Enabled = False
                    NumericPulseDelay.Enabled = False
                Case Else
                    ComboBoxRmode.SelectedIndex = 0
            End Select
            CheckThermostat()
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes TabControl1's selected tab, so setting it is the only step needed to switch
    ''' pages.
    ''' </summary>
    Public Property SetTabPanel As TabPage
        Get
            Return TabControl1.SelectedTab
        End Get
        Set(ByVal value As TabPage)
            TabControl1.SelectedTab = value
        End Set
    End Property

    ''' <summary>
    ''' Refreshes the IMEI and version labels, then acts on attach changes by comparing
    ''' AttachedState with laststate. On attach it clears and disables the UI and starts
    ''' BackgroundRead if the link is free. On detach it stops Timer2 and hides the panel.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Label2.Text = imei
        Label4.Text = ver


        If AttachedState <> laststate Then
            If AttachedState = True Then
                PanelPrincipale.Visible = True
                PulisciParametri()
                DisabilitaControlli()
                If UsbBusy() = False Then
                    ProgressBar1.Maximum = 100
                    SetTabPanel = TabPage6
                    BackgroundRead.RunWorkerAsync()
                    ' Set only when the read actually started. Otherwise the block below retries
                    ' on a later tick.
                    syncronized = True
                End If
            Else
                Timer2.Stop()
                PanelPrincipale.Visible = False
                PulisciParametri()
                syncronized = False
                AttachedState = False
                DisabilitaControlli()
            End If
        End If

        laststate = AttachedState

        ' Also catches a cleared syncronized flag, such as after ButtonRead_Click, and starts a
        ' new read once the link is free.
        If AttachedState = True And syncronized = False Then
            If UsbBusy() = False Then
                ProgressBar1.Maximum = 100
                SetTabPanel = TabPage6
                BackgroundRead.RunWorkerAsync()
                syncronized = True
            End If
        End If

        ' In the tick that just started a read, UsbBusy is already true, so nothing more is
        ' started here.
        If AttachedState = True And syncronized = True Then

            If UsbBusy() = False And syncronized = True Then
                ' While FirstRead is False, SyncroFlag is cleared, so SaveSyncro cannot run and
                ' the monitor worker is started instead.
                If FirstRead = False Then SyncroFlag = False
                If UsbBusy() = False And SyncroFlag = True Then
                    SaveSyncro()
                Else
                    BackgroundMonitor.RunWorkerAsync()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Blinks ButtonSyncro red and back on each tick while edits are unsaved, and holds the normal
    ''' colour once updated is True.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        If updated = False Then
            If ButtonSyncro.BackColor <> Color.Red Then
                ButtonSyncro.BackColor = Color.Red
            Else
                ButtonSyncro.BackColor = SystemColors.Control
            End If
        Else
            ButtonSyncro.BackColor = SystemColors.Control
        End If
    End Sub

    ''' <summary>
    ''' The Tallerix events only record the state. Timer1_Tick notices the change on its next run
    ''' and does the UI work.
    ''' </summary>
    Private Sub Tallerix_Attached(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tallerix.Attached
        AttachedState = True
    End Sub

    Private Sub Tallerix_Detached(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tallerix.Detached
        AttachedState = False
    End Sub

    Private Sub Tallerix_UserListChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tallerix.UserListChanged
        ' Each user-list change advances the bar by one step toward the Maximum of 100 set before
        ' a read.
        ProgressBar1.PerformStep()

    End Sub

    ''' <summary>
    ''' Any edit to a setting clears updated, which starts the ButtonSyncro blink. Changes made in
    ''' code also land here, for example the TMODE setter moving ComboBoxTmode.
    ''' </summary>
    Private Sub ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ComboBoxTmode.SelectedIndexChanged, ComboBoxRmode.SelectedIndexChanged, ComboBoxCmode.SelectedIndexChanged, CheckNotify.CheckedChanged, NumberList1.User_Added, RingList1.RingUser_Added, TextBoxCreditText.TextChanged, TextBoxCreditNum.TextChanged, CheckBoxFrost.CheckedChanged, CheckBoxAuto.CheckedChanged _
        , NumericAuto.ValueChanged, NumericFrost.ValueChanged, CheckBoxCalibration.CheckedChanged, Calibration1.ValueChanged, Calibration2.ValueChanged, NumericIn1delay.ValueChanged, NumericIn2delay.ValueChanged, CheckBoxFeedback.CheckedChanged _
        , NumericPulseDelay.ValueChanged, Sms1open.TextChanged, Sms1close.TextChanged, Sms2open.TextChanged, Sms2close.TextChanged, SmsTextboxPulse.TextChanged, PasswordTextbox1.TextChanged
        updated = False

    End Sub

    Private Sub CheckBoxFrost_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles CheckBoxFrost.CheckedChanged
        ' Notify always follows Frost, so checking Frost checks Notify and unchecking it clears
        ' it.
        CheckNotify.Checked = CheckBoxFrost.Checked

    End Sub

#End Region

#Region "LOAD CONFIGURATION FILE"

    Private Sub ButtonLoad_Click(sender As System.Object, e As System.EventArgs) Handles ButtonLoad.Click
        OpenFileDialog1.DefaultExt = "bin"
        OpenFileDialog1.Filter = "Configuration File (*.bin)|*.bin"
        ' The last folder is only tested for being empty, so a stored value leaves
        ' InitialDirectory as the dialog already has it.
        If My.Settings.Lastfolder = "" Then OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Dim Configuration As Byte() = My.Computer.FileSystem.ReadAllBytes(OpenFileDialog1.FileName)
                ' Same 32064-byte rule as the factory file. A wrong size skips the transfer and
                ' the folder update.
                If Configuration.Length <> 32064 Then Throw New Exception("Invalid file!    check: " & Configuration.Length)
                'CONTROLLO BUFFER COMPLETATE
                DisabilitaControlli()
                SetTabPanel = TabPage6
                ProgressBar1.Maximum = 32000
                WaitUsbFree()
                BackgroundLoadFile.RunWorkerAsync(Configuration)

                Dim MioDirectory As System.IO.DirectoryInfo
                ' A DirectoryInfo built from the file name gives its full path, and that path is
                ' stored as Lastfolder.
                MioDirectory = New System.IO.DirectoryInfo(OpenFileDialog1.FileName)

                My.Settings.Lastfolder = MioDirectory.FullName
                My.Settings.Save()

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "File error!")
                AbilitaControlli()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Writes 32064 / 64 = 501 pages at offsets 0, 64, up to 32000, reporting each offset before
    ''' writing it. The first failed write sets Cancel, which shows up as Cancelled in the
    ''' completion handler. The device is reset after a one-second pause in either case.
    ''' </summary>
    Private Sub BackgroundLoadFile_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundLoadFile.DoWork
        Dim configuration As Byte() = e.Argument
        Dim packet(64) As Byte
        For a As Integer = 0 To 32063 Step 64
            BackgroundLoadFile.ReportProgress(a)
            For b As Integer = 0 To 63
                packet(b) = configuration(a + b)
            Next
            If Not Tallerix.Memory.WriteEEpromPage(a, packet) Then
                e.Cancel = True
                Exit For
            End If
        Next
        Threading.Thread.Sleep(1000)
        Tallerix.Reset()
        BackgroundLoadFile.ReportProgress(0)
    End Sub

    Private Sub BackgroundLoadFile_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundLoadFile.ProgressChanged
        ' The value is a byte offset of at most 32000, matching the Maximum set before the worker
        ' started.
        ProgressBar1.Value = e.ProgressPercentage
        LabelProgress.Text = string11
    End Sub

    Private Sub BackgroundLoadFile_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundLoadFile.RunWorkerCompleted
        If e.Cancelled Then
            MsgBox("Error")
        Else
            MsgBox("Configuration loaded!", MsgBoxStyle.Information, "Configuration")
        End If
        ' Instead of re-enabling the controls directly, it clears syncronized through
        ' ButtonRead_Click, so Timer1 re-reads the device.
        ButtonRead_Click(sender, e)
    End Sub

#End Region

#Region "SAVE CONFIGURATION FILE"

    ''' <summary>
    ''' The worker only reads the device. The file is written in the completion handler to
    ''' SaveFileDialog1.FileName, so that name must stay unchanged until then.
    ''' </summary>
    Private Sub ButtonSave_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSave.Click
        SaveFileDialog1.FileName = "Configuration"
        SaveFileDialog1.DefaultExt = "bin"
        SaveFileDialog1.Filter = "Configuration File (*.bin)|*.bin"
        If My.Settings.Lastfolder = "" Then SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            DisabilitaControlli()

            ProgressBar1.Maximum = 32000
            SetTabPanel = TabPage6
            WaitUsbFree()
            BackgroundSaveFile.RunWorkerAsync()


            Dim MioDirectory As System.IO.DirectoryInfo
            MioDirectory = New System.IO.DirectoryInfo(SaveFileDialog1.FileName)

            My.Settings.Lastfolder = MioDirectory.FullName
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Reads the same 501 pages into a 32064-byte buffer, and a failed read cancels the loop. After
    ''' a one-second pause, Tallerix.Apply runs whether or not the read succeeded.
    ''' </summary>
    Private Sub BackgroundSaveFile_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundSaveFile.DoWork
        Dim configuration(32063) As Byte
        Dim packet(64) As Byte
        For a As Integer = 0 To 32063 Step 64
            BackgroundSaveFile.ReportProgress(a)
            If Not Tallerix.Memory.ReadEEpromPage(a, packet) Then
                e.Cancel = True
                Exit For
            End If
            For b As Integer = 0 To 63
                configuration(a + b) = packet(b)
            Next
        Next
        ' The result is set even when cancelled. The completion handler reads it only on the
        ' success path, since reading Result of a cancelled run throws.
        e.Result = configuration
        Threading.Thread.Sleep(1000)
        Tallerix.Apply()
        BackgroundSaveFile.ReportProgress(0)
    End Sub

    Private Sub BackgroundSaveFile_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundSaveFile.ProgressChanged
        ProgressBar1.Value = e.ProgressPercentage
        LabelProgress.Text = string12
    End Sub

    Private Sub BackgroundSaveFile_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundSaveFile.RunWorkerCompleted
        If e.Cancelled Then
            MsgBox(string13 & vbCrLf & "C862", MsgBoxStyle.Critical, string13)
        Else

            Try
                ' The final False overwrites any existing file instead of appending to it.
                My.Computer.FileSystem.WriteAllBytes(SaveFileDialog1.FileName, e.Result, False)

                MsgBox(string14, MsgBoxStyle.Information Or MsgBoxStyle.DefaultButton1, string7)

            Catch ex As Exception

                MsgBox(ex.Message, MsgBoxStyle.Exclamation, string13)
            End Try
        End If
        ' Controls come back after success, cancellation or a write error alike.
        AbilitaControlli()
    End Sub

#End Region

#Region "READ DEVICE"

    ''' <summary>
    ''' Starts nothing itself. Clearing syncronized makes the next Timer1 tick start BackgroundRead
    ''' once the device is attached and the link is free.
    ''' </summary>
    Private Sub ButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRead.Click
        DisabilitaControlli()
        syncronized = False
    End Sub

#End Region

End Class
