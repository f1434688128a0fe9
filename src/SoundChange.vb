''' <summary>
''' Lets the user choose, clear and preview a custom sound file for each of fourteen events. Every
''' change is written straight into public path fields on Form1, not kept in this form. Each event
''' has three handlers: Change stores a path picked in the shared ofdSound dialog, Reset stores an
''' empty string, and Play passes a key string to Form1.PlaySound. On load and after every Change or
''' Reset, DisplayReset rereads all fourteen fields and rewrites their labels, so the labels match
''' Form1 after each edit made here.
''' </summary>
Public Class SoundChange

    ''' <summary>
    ''' Sets up the one file dialog that all fourteen Change handlers share, then fills the labels
    ''' from Form1's current paths.
    ''' </summary>
    Private Sub SoundChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ofdSound.Title = "音声の選択"
        ' Only .wav and .mp3 files are listed, so a path chosen through this form has one of those
        ' extensions.
        ofdSound.Filter = "再生できるファイル(*.wav;*.mp3)|*.wav;*.mp3"
        ' Puts the process's current directory back after the dialog closes, so browsing to a
        ' sound folder does not change where relative paths resolve.
        ofdSound.RestoreDirectory = True

        ' Without this first call the labels would keep their designer text until the user changes
        ' or clears something.
        DisplayReset()

    End Sub

    ''' <summary>
    ''' Rebuilds all fourteen labels from Form1's fields. A label shows the shortened path when the
    ''' file exists on disk, and "Default" when it does not, including for an empty path. It has no
    ''' state of its own, so it can be called any number of times.
    ''' </summary>
    Private Sub DisplayReset()

        ' IIf evaluates both of its arguments, so getFilename runs on the path even when the file
        ' is missing. Each field must therefore hold a string and not Nothing when this runs.
        lblCommonInput.Text = IIf(System.IO.File.Exists(Form1.strSoundUInput), getFilename(Form1.strSoundUInput), "Default")
        lblCommonSubmit.Text = IIf(System.IO.File.Exists(Form1.strSoundUInputSubmit), getFilename(Form1.strSoundUInputSubmit), "Default")
        lblCommonClose.Text = IIf(System.IO.File.Exists(Form1.strSoundUWindowClose), getFilename(Form1.strSoundUWindowClose), "Default")
        lblStopWatchStart.Text = IIf(System.IO.File.Exists(Form1.strSoundUSWStart), getFilename(Form1.strSoundUSWStart), "Default")
        lblStopWatchStop.Text = IIf(System.IO.File.Exists(Form1.strSoundUSWStop), getFilename(Form1.strSoundUSWStop), "Default")
        lblStopWatchReset.Text = IIf(System.IO.File.Exists(Form1.strSoundUSWReset), getFilename(Form1.strSoundUSWReset), "Default")
        lblTimerAlarmAlarm.Text = IIf(System.IO.File.Exists(Form1.strSoundUAlarm), getFilename(Form1.strSoundUAlarm), "Default")
        ' The label and field names do not line up here: lblTimerAlarmStartStop shows
        ' strSoundUPet. The same holds for lblFishingStop with strSoundUFishingAlarm and
        ' lblPetBagStop with strSoundUPetBagAlarm.
        lblTimerAlarmStartStop.Text = IIf(System.IO.File.Exists(Form1.strSoundUPet), getFilename(Form1.strSoundUPet), "Default")
        lblTimerTimeSignal.Text = IIf(System.IO.File.Exists(Form1.strSoundUTimeSignal), getFilename(Form1.strSoundUTimeSignal), "Default")
        lblFishingStart.Text = IIf(System.IO.File.Exists(Form1.strSoundUFishingStart), getFilename(Form1.strSoundUFishingStart), "Default")
        lblFishingStop.Text = IIf(System.IO.File.Exists(Form1.strSoundUFishingAlarm), getFilename(Form1.strSoundUFishingAlarm), "Default")
        lblFishingHook.Text = IIf(System.IO.File.Exists(Form1.strSoundUFishingHook), getFilename(Form1.strSoundUFishingHook), "Default")
        lblPetBagStart.Text = IIf(System.IO.File.Exists(Form1.strSoundUPetBagStart), getFilename(Form1.strSoundUPetBagStart), "Default")
        lblPetBagStop.Text = IIf(System.IO.File.Exists(Form1.strSoundUPetBagAlarm), getFilename(Form1.strSoundUPetBagAlarm), "Default")

    End Sub

    ''' <summary>
    ''' Shortens a path for a label by keeping its start and end. A path over 50 characters becomes
    ''' its first 10 characters, then "...", then its last 30, which is always 43 characters. For
    ''' example, a 64-character path keeps characters 0–9 and 34–63. A path of 50 characters or
    ''' fewer is returned unchanged.
    ''' </summary>
    Private Function getFilename(ByVal strBaseFilename As String) As String

        Dim strConvertFilename As String = ""

        ' Because the test is strictly greater than 50, a path of exactly 50 characters is left
        ' whole.
        If strBaseFilename.Length > 50 Then
            strConvertFilename = strConvertFilename & strBaseFilename.Substring(0, 10) & "..."
            ' The start index Length - 30 is at least 21 here, so Substring cannot go out of
            ' range. The head and tail never overlap, so no character appears twice.
            strConvertFilename = strConvertFilename & strBaseFilename.Substring(strBaseFilename.Length - 30, 30)
        Else
            strConvertFilename = strBaseFilename
        End If

        Return strConvertFilename

    End Function

    ''' <summary>
    ''' Each Reset handler clears one event's path on Form1 and refreshes the labels. No
    ''' confirmation is asked, and nothing here can restore the old path.
    ''' </summary>
    Private Sub btnCommonInputReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommonInputReset.Click

        ' File.Exists returns False for an empty string, so after this DisplayReset shows
        ' "Default" for this event.
        Form1.strSoundUInput = ""
        DisplayReset()

    End Sub

    Private Sub btnCommonSubmitReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommonSubmitReset.Click

        Form1.strSoundUInputSubmit = ""
        DisplayReset()

    End Sub

    Private Sub btnCommonCloseReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommonCloseReset.Click

        Form1.strSoundUWindowClose = ""
        DisplayReset()

    End Sub

    Private Sub btnStopWatchStartReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopWatchStartReset.Click

        Form1.strSoundUSWStart = ""
        DisplayReset()

    End Sub

    Private Sub btnStopWatchStopReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopWatchStopReset.Click

        Form1.strSoundUSWStop = ""
        DisplayReset()

    End Sub

    Private Sub btnStopWatchResetReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopWatchResetReset.Click

        Form1.strSoundUSWReset = ""
        DisplayReset()

    End Sub

    Private Sub btnTimerAlarmStartStopReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimerAlarmStartStopReset.Click

        ' This button clears strSoundUPet, the same field that lblTimerAlarmStartStop shows and
        ' that the TimerAlarmStartStop Change and Play buttons use.
        Form1.strSoundUPet = ""
        DisplayReset()

    End Sub

    Private Sub btnTimerAlarmAlarmReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimerAlarmAlarmReset.Click

        Form1.strSoundUAlarm = ""
        DisplayReset()

    End Sub

    Private Sub btnTimerTimeSignalReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimerTimeSignalReset.Click

        Form1.strSoundUTimeSignal = ""
        DisplayReset()

    End Sub

    Private Sub btnFishingStartReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFishingStartReset.Click

        Form1.strSoundUFishingStart = ""
        DisplayReset()

    End Sub

    Private Sub btnFishingStopReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFishingStopReset.Click

        ' The Fishing "Stop" buttons all work on the FishingAlarm field and the
        ' "SoundFishingAlarm" key, not a field named Stop.
        Form1.strSoundUFishingAlarm = ""
        DisplayReset()

    End Sub

    Private Sub btnFishingHookReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFishingHookReset.Click

        Form1.strSoundUFishingHook = ""
        DisplayReset()

    End Sub

    Private Sub btnPetBagStartReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPetBagStartReset.Click

        Form1.strSoundUPetBagStart = ""
        DisplayReset()
    End Sub

    Private Sub btnPetBagStopReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPetBagStopReset.Click

        ' The PetBag "Stop" buttons likewise use strSoundUPetBagAlarm and "SoundPetBagAlarm".
        Form1.strSoundUPetBagAlarm = ""
        DisplayReset()

    End Sub

    ''' <summary>
    ''' Each Change handler opens the shared dialog and, only on OK, stores the full chosen path in
    ''' one Form1 field. The new path takes effect on Form1 at once; this form has no separate apply
    ''' or cancel step.
    ''' </summary>
    Private Sub btnCommonInputChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommonInputChange.Click

        ' The dialog object is reused by every Change button. Clearing FileName stops the last
        ' chosen file, possibly picked for another event, from showing as the starting choice.
        ofdSound.FileName = ""
        ' If the user cancels or closes the dialog, the existing path is kept.
        If ofdSound.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Form1.strSoundUInput = ofdSound.FileName
        End If
        ' Runs whether or not a file was chosen. After a cancel it simply redraws the same text.
        DisplayReset()

    End Sub

    Private Sub btnCommonSubmitChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommonSubmitChange.Click

        ofdSound.FileName = ""
        If ofdSound.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Form1.strSoundUInputSubmit = ofdSound.FileName
        End If
        DisplayReset()

    End Sub

    Private Sub btnCommonCloseChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommonCloseChange.Click

        ofdSound.FileName = ""
        If ofdSound.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Form1.strSoundUWindowClose = ofdSound.FileName
        End If
        DisplayReset()

    End Sub

    Private Sub btnStopWatchStartChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopWatchStartChange.Click

        ofdSound.FileName = ""
        If ofdSound.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Form1.strSoundUSWStart = ofdSound.FileName
        End If
        DisplayReset()

    End Sub

    Private Sub btnStopWatchStopChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopWatchStopChange.Click

        ofdSound.FileName = ""
        If ofdSound.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Form1.strSoundUSWStop = ofdSound.FileName
        End If
        DisplayReset()

    End Sub

    Private Sub btnStopWatchResetChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopWatchResetChange.Click

        ofdSound.FileName = ""
        If ofdSound.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Form1.strSoundUSWReset = ofdSound.FileName
        End If
        DisplayReset()

    End Sub

    Private Sub btnTimerAlarmStartStopChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimerAlarmStartStopChange.Click

        ofdSound.FileName = ""
        If ofdSound.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' As in the Reset handler, TimerAlarmStartStop writes to strSoundUPet; keep the Reset,
            ' Change and Play buttons pointing at the same field.
            Form1.strSoundUPet = ofdSound.FileName
        End If
        DisplayReset()

    End Sub

    Private Sub btnTimerAlarmAlarmChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimerAlarmAlarmChange.Click

        ofdSound.FileName = ""
        If ofdSound.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Form1.strSoundUAlarm = ofdSound.FileName
        End If
        DisplayReset()

    End Sub

    Private Sub btnTimerTimeSignalChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimerTimeSignalChange.Click

        ofdSound.FileName = ""
        If ofdSound.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Form1.strSoundUTimeSignal = ofdSound.FileName
        End If
        DisplayReset()

    End Sub

    Private Sub btnFishingStartChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFishingStartChange.Click

        ofdSound.FileName = ""
        If ofdSound.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Form1.strSoundUFishingStart = ofdSound.FileName
        End If
        DisplayReset()

    End Sub

    Private Sub btnFishingStopChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFishingStopChange.Click

        ofdSound.FileName = ""
        If ofdSound.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Form1.strSoundUFishingAlarm = ofdSound.FileName
        End If
        DisplayReset()

    End Sub

    Private Sub btnFishingHookChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFishingHookChange.Click

        ofdSound.FileName = ""
        If ofdSound.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Form1.strSoundUFishingHook = ofdSound.FileName
        End If
        DisplayReset()

    End Sub

    Private Sub btnPetBagStartChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPetBagStartChange.Click

        ofdSound.FileName = ""
        If ofdSound.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Form1.strSoundUPetBagStart = ofdSound.FileName
        End If
        DisplayReset()

    End Sub

    Private Sub btnPetBagStopChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPetBagStopChange.Click

        ofdSound.FileName = ""
        If ofdSound.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Form1.strSoundUPetBagAlarm = ofdSound.FileName
        End If
        DisplayReset()

    End Sub

    ''' <summary>
    ''' Each Play handler previews one event's sound by passing Form1.PlaySound a key string. The
    ''' key is the field name with the leading "strSoundU" replaced by "Sound". For example,
    ''' strSoundUInput becomes "SoundInput". The key must match what PlaySound expects, so rename it
    ''' together with the field.
    ''' </summary>
    Private Sub btnCommonInputPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommonInputPlay.Click
        Form1.PlaySound("SoundInput")
    End Sub

    Private Sub btnCommonSubmitPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommonSubmitPlay.Click
        Form1.PlaySound("SoundInputSubmit")
    End Sub

    Private Sub btnCommonClosePlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommonClosePlay.Click
        Form1.PlaySound("SoundWindowClose")
    End Sub

    Private Sub btnStopWatchStartPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopWatchStartPlay.Click
        Form1.PlaySound("SoundSWStart")
    End Sub

    Private Sub btnStopWatchStopPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopWatchStopPlay.Click
        Form1.PlaySound("SoundSWStop")
    End Sub

    Private Sub btnStopWatchResetPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopWatchResetPlay.Click
        Form1.PlaySound("SoundSWReset")
    End Sub

    Private Sub btnTimerAlarmStartStopPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimerAlarmStartStopPlay.Click
        ' "SoundPet" pairs with strSoundUPet, the field behind the TimerAlarmStartStop label,
        ' following the same naming pattern as the other keys.
        Form1.PlaySound("SoundPet")
    End Sub

    Private Sub btnTimerAlarmAlarmPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimerAlarmAlarmPlay.Click
        Form1.PlaySound("SoundAlarm")
    End Sub

    Private Sub btnTimerTimeSignalPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimerTimeSignalPlay.Click
        Form1.PlaySound("SoundTimeSignal")
    End Sub

    Private Sub btnFishingStartPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFishingStartPlay.Click
        Form1.PlaySound("SoundFishingStart")
    End Sub

    Private Sub btnFishingStopPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFishingStopPlay.Click
        Form1.PlaySound("SoundFishingAlarm")
    End Sub

    Private Sub btnFishingHookPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFishingHookPlay.Click
        Form1.PlaySound("SoundFishingHook")
    End Sub

    Private Sub btnPetBagStartPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPetBagStartPlay.Click
        Form1.PlaySound("SoundPetBagStart")
    End Sub

    Private Sub btnPetBagStopPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPetBagStopPlay.Click
        ' The last of the fourteen Play handlers. A new event needs a label line in DisplayReset
        ' plus its own Reset, Change and Play handlers that all use the same field and key.
        Form1.PlaySound("SoundPetBagAlarm")
    End Sub
End Class
