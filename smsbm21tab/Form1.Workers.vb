' Runs the form's device work on three BackgroundWorkers and handles the rest of the window's
' menus. A read pulls settings, SMS texts, user lists, credit and input settings from the Tallerix
' library into shared form fields. Its completion handler then copies those fields into controls
' and re-enables them. A save goes the other way: SaveSyncro copies control values into the same
' fields on the window thread, then the sync worker writes them to the device and calls Apply. The
' monitor worker fills TallerixStatus, which its completion handler shows in the status strip and
' SaveSyncro also reads for the input states.
Imports System.Threading
Imports Tallerix6lib

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'background tallerix read 
    Private Sub BackgroundRead_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundRead.DoWork

        ' Progress steps are fixed milestones, not measured work; each ProgressChanged event sets
        ' the bar to the number given and shows the reading caption.
        BackgroundRead.ReportProgress(10)
        ' Any exception from the library calls below lands in the single catch, which skips all
        ' remaining reads; fields not yet read keep their earlier values.
        Try
            'read settings
            TallerixSet = Tallerix.Settings()
            BackgroundRead.ReportProgress(20)
            'read all numbers and sms text answers
            Dim cnt As Integer
            cnt = 0
            ' Each text read is tried until it succeeds or has failed three times, and the third
            ' failure shows an error box. VB's And evaluates both sides, so the read call is made
            ' on every test, including the one that ends the loop when cnt is 3.
            While Tallerix.GetInput1Close_Text(SMS_in1close) = False And cnt < 3
                cnt += 1
                If cnt >= 3 Then
                    MsgBox("error!")
                End If
            End While
            BackgroundRead.ReportProgress(30)
            ' cnt is reset before each loop so every read gets its own three attempts.
            cnt = 0
            While Tallerix.GetInput1Open_Text(SMS_in1open) = False And cnt < 3
                cnt += 1
                If cnt >= 3 Then
                    MsgBox("error!")
                End If
            End While

            BackgroundRead.ReportProgress(40)
            cnt = 0
            While Tallerix.GetInput2Close_Text(SMS_in2close) = False And cnt < 3
                cnt += 1
                If cnt >= 3 Then
                    MsgBox("error!")
                End If
            End While
            BackgroundRead.ReportProgress(50)
            cnt = 0
            While Tallerix.GetInput2Open_Text(SMS_in2open) = False And cnt < 3
                cnt += 1
                If cnt >= 3 Then
                    MsgBox("error!")
                End If
            End While
            BackgroundRead.ReportProgress(60)

            cnt = 0
            ' The user list uses the same three-attempt scheme as the texts.
            While Tallerix.GetUsers(Main_Users) = False And cnt < 3
                cnt += 1
                If cnt >= 3 Then
                    MsgBox("error!")
                End If
            End While
            ' Ring users, pulse text, credit and input settings get a single attempt each, with no
            ' retry.
            If Tallerix.GetRingUsers(Ring_Users) = False Then
                MsgBox("error!")
            End If
            SMS_pulse = ""
            If Tallerix.GetPulseSMS(SMS_pulse) = False Then
                MsgBox("error!")
            End If
            'read the credit settings
            If Tallerix.GetCredit(Credit) = False Then
                MsgBox("error!")
            End If
            ' read the inputs settings
            If Tallerix.GetInputs(Inputs) = False Then
                MsgBox("error!")
            End If

            BackgroundRead.ReportProgress(100)
        Catch ex As Exception
            MsgBox("ERROR 101")
        End Try

        ' The half-second pause keeps the full bar on screen before ReportProgress(0) empties it;
        ' these two lines run after the catch as well.
        Thread.Sleep(500)
        BackgroundRead.ReportProgress(0)

    End Sub
    'background tallerix read progress loop
    Private Sub BackgroundRead_ProgressChanged(sender As System.Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundRead.ProgressChanged
        'Report progress to 'UI' thread
        ProgressBar1.Value = e.ProgressPercentage
        ' Both progress handlers share ProgressBar1 and LabelProgress; this one shows the reading
        ' caption.
        LabelProgress.Text = string12
    End Sub

    'background tallerix read finished
    Private Sub BackgroundRead_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundRead.RunWorkerCompleted
        ' Runs on the window thread after the read worker ends, so controls can be set from the
        ' shared fields here.
        Try
            'use read settings..

            'general
            PasswordTextbox1.Text = TallerixSet.Password
            TMODE = TallerixSet.TempMode
            ' The device stores flags as integers, and any nonzero value checks the box; for
            ' example, Frost = 2 still shows as checked.
            CheckBoxFrost.Checked = IIf(TallerixSet.Frost = 0, False, True)
            CheckBoxAuto.Checked = IIf(TallerixSet.Automatic = 0, False, True)
            CheckNotify.Checked = IIf(TallerixSet.Notify = 0, False, True)
            ' Assigning a NumericUpDown value outside its Minimum to Maximum range throws
            ' ArgumentOutOfRangeException, which jumps to the catch and leaves every later control
            ' unfilled; only the two input delays below are range-checked first.
            NumericAuto.Value = TallerixSet.Autom_threshold
            NumericFrost.Value = TallerixSet.Frost_threshold
            Calibration1.Value = TallerixSet.NTC1Calibration
            Calibration2.Value = TallerixSet.NTC2Calibration
            RMODE = TallerixSet.RelayMode
            NumericPulseDelay.Value = TallerixSet.PulseMode
            CheckBoxFeedback.Checked = IIf(TallerixSet.Reply = 0, False, True)

            Sms1close.Text = SMS_in1close
            Sms1open.Text = SMS_in1open
            Sms2open.Text = SMS_in2open
            Sms2close.Text = SMS_in2close

            ' Lists are cleared before refilling so a second read does not append to the first.
            NumberList1.Clear()
            For Each S As String In Main_Users
                NumberList1.Add(S)
            Next

            RingList1.ClearAllEntries()
            For Each usr As Tallerix.Users In Ring_Users

                ' Only ring users whose number starts with "+" are added to RingList1; all others
                ' are left out of the display.
                If usr.Number.StartsWith("+") Then
                    RingList1.Add(usr.Number, usr.Name)
                End If
            Next
            SmsTextboxPulse.Text = SMS_pulse
            ' SelectedIndex throws if CreditMode is outside the combo's item range, which again
            ' ends the fill early through the catch.
            ComboBoxCmode.SelectedIndex = Credit.CreditMode
            TextBoxCreditNum.Text = Credit.CreditNumber
            TextBoxCreditText.Text = Credit.CreditText
            ' An out-of-range delay falls back to 2 instead of throwing; for example, if Maximum
            ' were 60, a stored 255 would show as 2.
            If Inputs.DelayInput1 <= NumericIn1delay.Maximum And Inputs.DelayInput1 >= NumericIn1delay.Minimum Then
                NumericIn1delay.Value = Inputs.DelayInput1
            Else
                NumericIn1delay.Value = 2
            End If
            If Inputs.DelayInput2 <= NumericIn2delay.Maximum And Inputs.DelayInput2 >= NumericIn2delay.Minimum Then
                NumericIn2delay.Value = Inputs.DelayInput2
            Else
                NumericIn2delay.Value = 2
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try


        ' These steps run after the catch too, so the controls are re-enabled and Timer2 started
        ' even when filling failed.
        AbilitaControlli()
        FirstRead = True
        updated = True

        Timer2.Start()

    End Sub
    'syncronize
    Private Sub ButtonSyncro_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSyncro.Click

        ' Only raises the flag and locks the controls; the save itself is done in SaveSyncro,
        ' which clears the flag again on both of its exits.
        SyncroFlag = True

        DisabilitaControlli()

    End Sub
    'syncronize settings save 
    Private Sub SaveSyncro()

        ' Timer1 is stopped while the save is prepared and restarted on both exits.
        Timer1.Stop()

        ' Relay modes 1 and 2 combined with automatic, frost or notify only produce a warning; the
        ' save continues.
        If Me.ComboBoxRmode.SelectedIndex = 1 And (CheckBoxAuto.Checked = True Or CheckBoxFrost.Checked = True Or CheckNotify.Checked = True) Then
            MsgBox(string4, MsgBoxStyle.Exclamation, string7)
        End If
        If Me.ComboBoxRmode.SelectedIndex = 2 And (CheckBoxAuto.Checked = True Or CheckBoxFrost.Checked = True Or CheckNotify.Checked = True) Then
            MsgBox(string5, MsgBoxStyle.Exclamation, string7)
        End If
        ' Relay mode 3 needs a temperature mode: with TMODE 0 the save is abandoned, RMODE reset
        ' and the controls handed back. TMODE here still holds the value loaded or last saved,
        ' since the combo is copied into it only below.
        If ComboBoxRmode.SelectedIndex = 3 And TMODE = 0 Then
            SyncroFlag = False
            MsgBox(string6, MsgBoxStyle.Exclamation, string8)
            RMODE = 0
            AbilitaControlli()
            Timer1.Start()
            Exit Sub
        End If
        TMODE = ComboBoxTmode.SelectedIndex
        RMODE = ComboBoxRmode.SelectedIndex
        'returning from that dialog
        SetTabPanel = TabPage6
        SyncroFlag = False
        ProgressBar1.Maximum = 100


        TallerixSet.Password = PasswordTextbox1.Text
        ' LED mode and both hysteresis values are fixed here instead of taken from controls: 5 for
        ' automatic and 10 for frost.
        TallerixSet.LEDMode = 0
        TallerixSet.RelayMode = RMODE
        TallerixSet.PulseMode = NumericPulseDelay.Value
        TallerixSet.TempMode = TMODE
        TallerixSet.NTC1Calibration = Calibration1.Value
        TallerixSet.NTC2Calibration = Calibration2.Value
        TallerixSet.Autom_threshold = NumericAuto.Value
        TallerixSet.Autom_hysteresis = 5
        TallerixSet.Frost_threshold = NumericFrost.Value
        TallerixSet.Frost_hysteresis = 10
        ' Check boxes become the 0/1 integers that the read handler turns back into booleans.
        If CheckBoxAuto.Checked Then
            TallerixSet.Automatic = 1
        Else
            TallerixSet.Automatic = 0
        End If
        If CheckBoxFrost.Checked Then
            TallerixSet.Frost = 1
        Else
            TallerixSet.Frost = 0
        End If
        If CheckNotify.Checked Then
            TallerixSet.Notify = 1
        Else
            TallerixSet.Notify = 0
        End If
        If CheckBoxFeedback.Checked Then
            TallerixSet.Reply = 1
        Else
            TallerixSet.Reply = 0
        End If
        ' The shared fields are overwritten here so the sync worker, which must not touch
        ' controls, works only from these values.
        Main_Users = Me.NumberList1.GetNumbers()
        ' The texts are taken here, on the window's thread, for the worker to send.
        SMS_in1open = Sms1open.Text
        SMS_in1close = Sms1close.Text
        SMS_in2open = Sms2open.Text
        SMS_in2close = Sms2close.Text
        SMS_pulse = SmsTextboxPulse.Text
        Ring_Users = RingList1.Users

        Dim crd As Tallerix.Credit
        crd = New Tallerix.Credit
        crd.CreditMode = ComboBoxCmode.SelectedIndex
        crd.CreditNumber = TextBoxCreditNum.Text
        crd.CreditText = TextBoxCreditText.Text
        ' Credit and Inputs receive newly built objects rather than being changed in place.
        Credit = crd
        Dim ing As Tallerix.Inputs
        ing = New Tallerix.Inputs
        ' The input states come from the last monitor status, not from a control, so they reflect
        ' what BackgroundMonitor last read.
        ing.Input1 = TallerixStatus.Input1status
        ing.Input2 = TallerixStatus.Input2status
        ing.DelayInput1 = NumericIn1delay.Value
        ing.DelayInput2 = NumericIn2delay.Value
        Inputs = ing

        'background tallerix syncro start
        If Not BackgroundSyncro.IsBusy Then
            ' When the sync worker is still busy nothing new is started, and the values copied
            ' above simply stay in the shared fields.
            BackgroundSyncro.RunWorkerAsync()

        End If
        Timer1.Start()

    End Sub

    'background syncro
    Private Sub BackgroundSyncro_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundSyncro.DoWork

        ' Writes go in a fixed order, with Apply last after every value has been handed to the
        ' library. There is no try block, so an exception ends DoWork and arrives as e.Error in
        ' the completed handler.
        BackgroundSyncro.ReportProgress(10)

        ' Settings is assigned as a property, the counterpart of the read at the start of
        ' BackgroundRead.
        Tallerix.Settings() = TallerixSet

        BackgroundSyncro.ReportProgress(20)

        Tallerix.SetInput1Open_Text(SMS_in1open)

        BackgroundSyncro.ReportProgress(30)

        Tallerix.SetInput1Close_Text(SMS_in1close)

        BackgroundSyncro.ReportProgress(40)

        Tallerix.SetInput2Open_Text(SMS_in2open)
        BackgroundSyncro.ReportProgress(50)

        Tallerix.SetInput2Close_Text(SMS_in2close)
        BackgroundSyncro.ReportProgress(60)

        Tallerix.SetUsers(Main_Users)

        BackgroundSyncro.ReportProgress(70)

        Tallerix.SetRingUsers(Ring_Users)

        BackgroundSyncro.ReportProgress(80)

        Tallerix.SetPulseSMS(SMS_pulse)

        Tallerix.SetCredit(Credit)
        Tallerix.SetInputs(Inputs)

        Tallerix.Apply()

        'report progress to 'ui’ thread 
        BackgroundSyncro.ReportProgress(100)


        ' Same pause as in the read, so 100% stays visible before the bar is cleared; it is
        ' skipped if any write threw.
        Thread.Sleep(500)

        BackgroundSyncro.ReportProgress(0)

        'finished.

    End Sub

    ''' <summary>
    ''' Raised on the thread that started the worker, so it may set controls directly; it shows the
    ''' syncing caption.
    ''' </summary>
    Private Sub BackgroundSyncro_ProgressChanged(sender As System.Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundSyncro.ProgressChanged
        'report progress to 'ui’ thread 
        ProgressBar1.Value = e.ProgressPercentage
        LabelProgress.Text = string11

    End Sub
    Private Sub BackgroundSyncro_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundSyncro.RunWorkerCompleted
        ' A sync that threw is reported, not marked as written.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, string13)
        Else
            updated = True
        End If
        ' syncronized is cleared whether or not the sync failed.
        syncronized = False
    End Sub
    'background monitor
    'read status 
    Private Sub BackgroundMonitor_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundMonitor.DoWork

        ' GetStatus fills the shared TallerixStatus that the completed handler and SaveSyncro
        ' read.
        Tallerix.GetStatus(TallerixStatus)

        ' When RI is set, the ring sound plays to its end and a further second passes, keeping the
        ' worker busy for that whole time.
        If TallerixStatus.RI Then
            My.Computer.Audio.Play(My.Resources.Windows_Ringin, AudioPlayMode.WaitToComplete)
            Thread.Sleep(1000)
        End If

    End Sub
    Private Sub BackgroundMonitor_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundMonitor.RunWorkerCompleted
        ' Runs on the window thread once the status read is over, turning TallerixStatus into
        ' labels and icons.
        Signal(TallerixStatus.Signal)
        imei = TallerixStatus.IMEI
        ver = TallerixStatus.VERSION

        ' A reading above 50.0 °C is shown as a probe error instead of a temperature; for example,
        ' 50.0 prints as 50.0°C while 50.1 shows the error.
        If TallerixStatus.GetProbe.NTCexternal > 50.0F Then
            LabelTempExt.Text = "error!"
            LabelTempExt.Image = My.Resources._error
        Else
            LabelTempExt.Text = TallerixStatus.GetProbe.NTCexternal.ToString("0.0") + "°C"
            LabelTempExt.Image = Nothing
        End If
        If TallerixStatus.GetProbe.NTCinternal > 50.0F Then
            LabelTempInt.Text = "error!"
            LabelTempInt.Image = My.Resources._error
        Else
            LabelTempInt.Text = TallerixStatus.GetProbe.NTCinternal.ToString("0.0") + "°C"
            LabelTempInt.Image = Nothing
        End If
        If TallerixStatus.SimPresent = True Then
            ToolSIM.Image = My.Resources.card_chip_gold
            ToolAlert.Image = Nothing
            ToolAlert.Text = ""
        Else
            ToolSIM.Image = My.Resources.card_chip_silver
            ToolAlert.Image = My.Resources._error
            ToolAlert.Text = string9
        End If
        ' A Battery value of 0 shows the plug icon and enables the item; any other value shows the
        ' battery icon, disabled.
        If TallerixStatus.Battery = 0 Then
            ToolBattery.Image = My.Resources.battery_plug
            ToolBattery.Enabled = True
        Else
            ToolBattery.Image = My.Resources.battery
            ToolBattery.Enabled = False
        End If
        ' Credit is refreshed only while its item is visible; -1 means unknown and shows the
        ' localized notice instead of a number.
        If Toolcredit.Visible Then
            If TallerixStatus.Credit <> -1 Then
                Toolcredit.Text = TallerixStatus.Credit
            Else
                Toolcredit.Text = string10
            End If
        End If

    End Sub




    ''' <summary>
    ''' Relabels the window from the given resource manager by key. Combo entries are replaced in
    ''' place by index, so each combo must already hold that many items (two for temperature mode,
    ''' four for relay and credit modes), or ArgumentOutOfRangeException is thrown.
    ''' </summary>
    Private Sub setlanguages(ByVal mana As Resources.ResourceManager)

        menuFile.Text = mana.GetString("String01")
        menuPrint.Text = mana.GetString("String02")
        menuExit.Text = mana.GetString("String03")
        menuLanguage.Text = mana.GetString("String04")
        menuHelp.Text = mana.GetString("String05")
        menuContents.Text = mana.GetString("String06")
        RadioButton1.Text = mana.GetString("String07")
        RadioButton2.Text = mana.GetString("String08")
        RadioButton3.Text = mana.GetString("String09")
        RadioButton4.Text = mana.GetString("String10")
        RadioButton5.Text = mana.GetString("String11")

        ButtonRead.Text = mana.GetString("String12")
        ButtonSyncro.Text = mana.GetString("String13")

        boxPassword.Text = mana.GetString("String14")
        labin1.Text = mana.GetString("String15")           'Administrator list"

        boxAdminlist.Text = mana.GetString("String16")
        boxTemperature.Text = mana.GetString("String17")
        ComboBoxTmode.Items.Item(0) = mana.GetString("String18")
        ComboBoxTmode.Items.Item(1) = mana.GetString("String19")

        CheckBoxCalibration.Text = mana.GetString("String23")
        boxIntsensor.Text = mana.GetString("String24")
        boxExtsensor.Text = mana.GetString("String25")
        LabelTermInt.Text = mana.GetString("String26")
        LabelTermExt.Text = mana.GetString("String27")

        boxTermostato.Text = mana.GetString("String28")

        CheckBoxAuto.Text = mana.GetString("String29")
        CheckBoxFrost.Text = mana.GetString("String30")
        CheckNotify.Text = mana.GetString("String31")

        boxautotemp.Text = mana.GetString("String32")
        boxfrosttemp.Text = mana.GetString("String33")

        ' Both input groups share one caption key and differ only by the digit appended.
        boxInput1.Text = mana.GetString("String34") + "1"
        In1closed.Text = mana.GetString("String35")
        In1opened.Text = mana.GetString("String36")
        In1delay.Text = mana.GetString("String37")
        boxInput2.Text = mana.GetString("String34") + "2"
        In2closed.Text = mana.GetString("String35")
        In2opened.Text = mana.GetString("String36")
        In2delay.Text = mana.GetString("String37")
        boxRingMode.Text = mana.GetString("String38")
        labelrelemode.Text = mana.GetString("String39")
        labeldelay.Text = mana.GetString("String40")
        ComboBoxRmode.Items.Item(0) = mana.GetString("String41")

        ComboBoxRmode.Items.Item(1) = mana.GetString("String42")

        ComboBoxRmode.Items.Item(2) = mana.GetString("String43")
        ComboBoxRmode.Items.Item(3) = mana.GetString("String44")
        labelpulsetext.Text = mana.GetString("String45")

        CheckBoxFeedback.Text = mana.GetString("String46")
        boxRingList.Text = mana.GetString("String47")
        boxCredit.Text = mana.GetString("String48")
        ComboBoxCmode.Items.Item(0) = mana.GetString("String49")
        ComboBoxCmode.Items.Item(1) = mana.GetString("String50")
        ComboBoxCmode.Items.Item(2) = mana.GetString("String51")
        ComboBoxCmode.Items.Item(3) = mana.GetString("String52")

        labelcredit.Text = mana.GetString("String53")
        Labelnumber.Text = mana.GetString("String54")
        labeltext.Text = mana.GetString("String55")
        boxTools.Text = mana.GetString("String57")
        labelsave.Text = mana.GetString("String58")
        labeload.Text = mana.GetString("String59")
        labelfactory.Text = mana.GetString("String60")
        labelreset.Text = mana.GetString("String61")
        ' The two list controls receive the manager itself so they can translate their own text.
        RingList1.Localize = mana
        NumberList1.Localize = mana
        ToolsMenu.Text = mana.GetString("String57")
        ' Several stringN fields hold message texts used elsewhere in this file: the SaveSyncro
        ' warnings and titles, the SIM and credit notices, and the read, sync and sync-error
        ' captions.
        string1 = mana.GetString("String74")        '"bad imei number, input manual!"

        string2 = mana.GetString("String75")        '"Entering the update mode, you'll find the Hid bootloader application in the Tallerix folder!"
        string3 = mana.GetString("String76")        'Upgrade activated! Redo the whole update procedure, select the autobaud then write flash!! 
        string4 = mana.GetString("String76")        'Upgrade activated! Redo the whole update procedure, select the autobaud then write flash!! 
        string6 = mana.GetString("String77")    'Warning! A temperature mode setting is required.
        string7 = mana.GetString("String78")    '"Modes incompatibility"
        string8 = mana.GetString("String79")    ' "Warning!"
        string9 = mana.GetString("String80")    '"No SIM Card!"
        string10 = mana.GetString("String81")   '"Credit left unknown or no sim card inserted!"
        string11 = mana.GetString("String82")   '"Syncronizing..."
        string12 = mana.GetString("String83")   '"Reading values..."
        string13 = mana.GetString("String84")    '"Updating..."
        string14 = mana.GetString("String85")     '"Exporting settings..."
        string5 = mana.GetString("String86")      'Warning! In this configuration, the Tallerix acknowledgment is not possible!"
        menuUpdate.Text = mana.GetString("String87")
    End Sub

    ''' <summary>
    ''' Language items act like radio buttons: the clicked one is checked and the other three
    ''' cleared before relabeling, and the language code is recorded in My.Settings.Localized.
    ''' </summary>
    Private Sub DeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeToolStripMenuItem.Click
        DeToolStripMenuItem.Checked = True
        FrToolStripMenuItem.Checked = False
        EnToolStripMenuItem.Checked = False
        ItToolStripMenuItem.Checked = False
        setlanguages(De)
        My.Settings.Localized = "/de"

    End Sub


    Private Sub FrToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FrToolStripMenuItem.Click
        DeToolStripMenuItem.Checked = False
        FrToolStripMenuItem.Checked = True
        EnToolStripMenuItem.Checked = False
        ItToolStripMenuItem.Checked = False
        setlanguages(Fr)
        My.Settings.Localized = "/fr"
    End Sub

    Private Sub EnToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EnToolStripMenuItem.Click
        DeToolStripMenuItem.Checked = False
        FrToolStripMenuItem.Checked = False
        EnToolStripMenuItem.Checked = True
        ItToolStripMenuItem.Checked = False
        setlanguages(En)
        My.Settings.Localized = "/en"
    End Sub
    Private Sub ItToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ItToolStripMenuItem.Click
        DeToolStripMenuItem.Checked = False
        FrToolStripMenuItem.Checked = False
        EnToolStripMenuItem.Checked = False
        ItToolStripMenuItem.Checked = True
        setlanguages(It)
        My.Settings.Localized = "/it"

    End Sub

    Private Sub menuContents_Click(sender As System.Object, e As System.EventArgs) Handles menuContents.Click
        ' The name is relative, so the file is looked up from the process's current directory and
        ' opened with whatever program the system associates with it.
        System.Diagnostics.Process.Start("manual.pdf")
    End Sub

    Private Sub menuUpdate_Click(sender As System.Object, e As System.EventArgs) Handles menuUpdate.Click
        ' Launches the bootloader by relative name, in the same way as the manual.
        System.Diagnostics.Process.Start("HIDBootLoader.exe")
    End Sub

    ''' <summary>
    ''' A single click copies the IMEI.
    ''' </summary>
    Private Sub Label2_Click(sender As System.Object, e As System.EventArgs) Handles Label2.Click
        ' An empty label is skipped, since Clipboard.SetText throws on an empty or null string.
        If Label2.Text <> "" Then

            System.Windows.Forms.Clipboard.Clear()
            System.Windows.Forms.Clipboard.SetText(Label2.Text)
        End If

    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Delegates to the ClickOnce update check below.
        InstallUpdateSyncWithInfo()
    End Sub
    Private Sub InstallUpdateSyncWithInfo()
        Dim info As System.Deployment.Application.UpdateCheckInfo = Nothing

        ' Outside a ClickOnce network deployment the method does nothing and shows no message.
        If (System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed) Then
            Dim ad As System.Deployment.Application.ApplicationDeployment = System.Deployment.Application.ApplicationDeployment.CurrentDeployment
            Try
                ' CheckForDetailedUpdate blocks the window thread while it contacts the deployment
                ' server.
                info = ad.CheckForDetailedUpdate()

            Catch dde As System.Deployment.Application.DeploymentDownloadException
                System.Windows.Forms.MessageBox.Show("The new version of the application cannot be downloaded at this time. " & vbLf & vbLf & "Please check your network connection, or try again later. Error: " & dde.Message)
                Return
            Catch ioe As System.InvalidOperationException
                System.Windows.Forms.MessageBox.Show("This application cannot be updated. It is likely not a ClickOnce application. Error: " & ioe.Message)
                Return
            End Try

            ' info is read only after a successful check, because either failure returns first.
            If (info.UpdateAvailable) Then
                Dim doUpdate As Boolean = True

                ' An optional update asks first, and any answer but OK skips it; a required one
                ' only informs the user and always proceeds.
                If (Not info.IsUpdateRequired) Then
                    Dim dr As DialogResult = System.Windows.Forms.MessageBox.Show("An update is available. Would you like to update the application now?", "Update Available", MessageBoxButtons.OKCancel)

                    If (Not System.Windows.Forms.DialogResult.OK = dr) Then
                        doUpdate = False
                    End If
                Else
                    ' Display a message that the app MUST reboot. Display the minimum required version.
                    MessageBox.Show("This application has detected a mandatory update from your current " & "version to version " & info.MinimumRequiredVersion.ToString() & ". The application will now install the update and restart.", "Update Available", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                If (doUpdate) Then
                    Try
                        ' Update downloads and installs synchronously, and Restart then closes and
                        ' relaunches the application, so a failed download returns before any
                        ' restart.
                        ad.Update()
                        MessageBox.Show("The application has been upgraded, and will now restart.")
                        System.Windows.Forms.Application.Restart()

                    Catch dde As System.Deployment.Application.DeploymentDownloadException
                        MessageBox.Show("Cannot install the latest version of the application. " & vbLf & vbLf & "Please check your network connection, or try again later.")
                        Return
                    End Try
                End If
            End If
        End If
    End Sub

End Class
