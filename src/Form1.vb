' A borderless, partly see-through desktop clock drawn from image resources, with a character
' skin, a stopwatch, a pet feeding countdown, a daily alarm, an hourly time signal, three file
' launcher slots and menu entries that open tool windows. Form1_Load reads the saved settings and
' the image and sound tables, stops early if either table is empty, and then restores every menu
' state; Form1_Disposed writes the same state back. tmrClock drives the per-second work in a fixed
' order: time text, pet countdown, date, alarm, then time signal. DrawLoopImage paints a composite
' straight onto the window, so each Refresh must be followed by another DrawLoopImage. The click,
' hover and drop handlers use hard-coded rectangles that match the positions DrawLoopImage draws
' at, so all of them must change together.
Imports System.IO

Public Class Form1

#Region "定数宣言"

    ''' <summary>
    ''' Mode flags for ExitWin; of these, only EWX_POWEROFF is passed, by PCShutdown.
    ''' </summary>
    Public Const EWX_LOGOFF As Integer = 0
    Public Const EWX_SHUTDOWN As Integer = 1
    Public Const EWX_REBOOT As Integer = 2
    Public Const EWX_FORCE As Integer = 4
    Public Const EWX_POWEROFF As Integer = 8

#End Region

#Region "プロパティ宣言"

    ''' <summary>
    ''' Server passed to GetNTP.DoSocketNTPTime when the clock is synced; read at Load and saved on
    ''' exit.
    ''' </summary>
    Public strNtpUrl As String = ""


    ''' <summary>
    ''' True while the pet countdown runs; PetTimer reads it to decide between starting and
    ''' stopping.
    ''' </summary>
    Private flgTimer As Boolean
    ''' <summary>
    ''' Whether the bmenu window was open; Load reopens it from this value, and Disposed saves it.
    ''' </summary>
    Public flgBmenu As Boolean


    ''' <summary>
    ''' Time elapsed in the current pet countdown; PetTimerDraw subtracts it from tmrown.
    ''' </summary>
    Private swcPet As New Stopwatch
    ''' <summary>
    ''' Pet countdown length in seconds: 480 or 240 from the menu toggle, and multiplied by 1000 for
    ''' tmrPet.Interval.
    ''' </summary>
    Public tmrown As Integer

    Private dayshow As String '曜日表示
    ''' <summary>
    ''' Set by any mouse press and cleared on release; while it is set, MouseMove drags the form
    ''' instead of handling hover.
    ''' </summary>
    Private flgMove As Boolean '移動判定
    ''' <summary>
    ''' Grab point in client coordinates, recorded only on the first press of a drag.
    ''' </summary>
    Private intPointX As Integer
    Private intPointY As Integer

    ''' <summary>
    ''' Position of bmenu kept for saving on exit.
    ''' </summary>
    Public intbmenuX As Integer
    Public intbmenuY As Integer

    ''' <summary>
    ''' Launcher paths use indexes 1 to 3, and index 0 is never used; an empty or Nothing entry
    ''' means the slot has no file.
    ''' </summary>
    Private strLauncher(3) As String
    Private btnLauncher(3) As PictureBox

    ''' <summary>
    ''' While True, the stopwatch keeps running but tmrStopwatch_Tick stops refreshing its display,
    ''' which acts as a split time.
    ''' </summary>
    Private flgTimerSplit As Boolean = False
    ''' <summary>
    ''' Whether DrawLoopImage draws the pet balloon and whether PetTimerDraw paints the countdown.
    ''' </summary>
    Private flgPetTimerDisp As Boolean = False
    ''' <summary>
    ''' Drives the auto lamp image. The menu handlers set it True only when auto mode is checked and
    ''' the pet timer is not switched off.
    ''' </summary>
    Public flgAutoTimer As Boolean = False
    ''' <summary>
    ''' Key into hasImageResource for the pet image; the values "pet_piyo" and "pet_suzaku" tick the
    ''' matching menu item at Load.
    ''' </summary>
    Private strPetID As String = "pet_piyo"

    Public intFishing As Integer
    Public swcFishing As New Stopwatch

    Public flgFishhook As Boolean

    Public intPetBag As Integer
    Public swcPetBag As New Stopwatch
    Public flgPetBag As Boolean

    ''' <summary>
    ''' Alarm time as "HH:mm:ss"; tmrClock_Tick splits it on colons and converts all three parts to
    ''' integers.
    ''' </summary>
    Public strAlarm As String = "00:00:00"
    ''' <summary>
    ''' Set when the alarm fires and cleared about 10 seconds later, so each pass through the alarm
    ''' time fires once.
    ''' </summary>
    Public flgAlarmAlert As Boolean = False
    ''' <summary>
    ''' 0 when no input window is open, 1 while the custom timer is being entered, 2 while the alarm
    ''' is being entered.
    ''' </summary>
    Public intInputTimerStatus As Integer = 0
    ''' <summary>
    ''' Tables loaded at Load; each entry's Obj holds a Bitmap (images) or WAV bytes (sounds),
    ''' looked up by string key.
    ''' </summary>
    Public hasImageResource As Hashtable
    Public hasSoundResource As Hashtable
    ''' <summary>
    ''' Set when the resources fail to load, so the Disposed handler does not overwrite the
    ''' settings.
    ''' </summary>
    Public flgEmergency As Boolean = False

    ''' <summary>
    ''' Skins 1 to 10 loaded from the Skin folder; index 0 stays empty because the built-in skin
    ''' comes from hasImageResource.
    ''' </summary>
    Private aryBodyBitmap(10) As Bitmap
    ''' <summary>
    ''' 0 means the built-in skin_default; 1 to 10 select entries of aryBodyBitmap and arymnuSkin.
    ''' </summary>
    Private intSkinID As Integer = 0

    ''' <summary>
    ''' Menu items for skins 1 to 10. An item is disabled when its file is missing, and ChangeSkin
    ''' and the Ctrl+Up/Down cycling both skip disabled items.
    ''' </summary>
    Private arymnuSkin(10) As ToolStripMenuItem
#End Region

#Region "設定項目名"

    ''' <summary>
    ''' Opacity applied to this form and bmenu through setSukesuke, and saved on exit.
    ''' </summary>
    Public sukesuke As Double

    '音設定
    Private BodyBitmap As Bitmap
    ''' <summary>
    ''' Sound keys. PlaySound matches on these exact strings, uses them as MCI aliases, and looks
    ''' them up in hasSoundResource, so a new sound needs the same string in all three places.
    ''' </summary>
    Public strSoundSWStart As String = "SoundSWStart"
    Public strSoundSWStop As String = "SoundSWStop"
    Public strSoundSWReset As String = "SoundSWReset"
    Public strSoundPet As String = "SoundPet"
    Public strSoundInput As String = "SoundInput"
    Public strSoundInputSubmit As String = "SoundInputSubmit"
    Public strSoundWindowClose As String = "SoundWindowClose"
    Public strSoundAlarm As String = "SoundAlarm"
    Public strSoundTimeSignal As String = "SoundTimeSignal"
    Public strSoundFishingStart As String = "SoundFishingStart"
    Public strSoundFishingAlarm As String = "SoundFishingAlarm"
    Public strSoundFishingHook As String = "SoundFishingHook"
    Public strSoundPetBagStart As String = "SoundPetBagStart"
    Public strSoundPetBagAlarm As String = "SoundPetBagAlarm"
    'SE変更用初期値
    Public strSoundUSWStart As String = ""
    ''' <summary>
    ''' User override paths, one per key above; PlaySound uses an override only when File.Exists
    ''' finds it.
    ''' </summary>
    Public strSoundUSWStop As String = ""
    Public strSoundUSWReset As String = ""
    Public strSoundUPet As String = ""
    Public strSoundUInput As String = ""
    Public strSoundUInputSubmit As String = ""
    Public strSoundUWindowClose As String = ""
    Public strSoundUAlarm As String = ""
    Public strSoundUTimeSignal As String = ""
    Public strSoundUFishingStart As String = ""
    Public strSoundUFishingAlarm As String = ""
    Public strSoundUFishingHook As String = ""
    Public strSoundUPetBagStart As String = ""
    Public strSoundUPetBagAlarm As String = ""

    Private strTimeMessage(23) As String
    ''' <summary>
    ''' Set when the hourly signal fires and cleared about 30 seconds later, so each hour signals
    ''' once.
    ''' </summary>
    Public flgTimeSignal As Boolean = False
#End Region

    Public appSettings As New Settings
    ''' <summary>
    ''' Primary screen size, read once when the form is created; later clamps use these values even
    ''' if the resolution changes.
    ''' </summary>
    Dim intDisplayHeight = Screen.PrimaryScreen.Bounds.Height
    Dim intDisplayWidth = Screen.PrimaryScreen.Bounds.Width
    ''' <summary>
    ''' Drives the stopwatch display; tmrStopwatch_Tick reads its elapsed time.
    ''' </summary>
    Dim swcStopwatch As New System.Diagnostics.Stopwatch

    Public Declare Function GetUserDefaultLCID Lib "kernel32.dll" () As Integer

    ''' <summary>
    ''' ANSI MCI entry point, used by PlaySound for user sound files. Return codes are ignored.
    ''' </summary>
    Private Declare Function mciSendString Lib "winmm.dll" Alias _
    "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString _
    As String, ByVal uReturnLength As Integer, ByVal hwndCallback As _
    Int32) As Integer
    ''' <summary>
    ''' PCShutdown treats a return of 0 as failure and then reads a message from the errmsg buffer.
    ''' </summary>
    Declare Function ExitWin Lib "sakinfo" (ByVal mode As Integer, _
              ByVal errmsg As String) As Integer


    ''' <summary>
    ''' Each rectangle here also appears in Form1_MouseMove (tooltips) and Form1_DragDrop
    ''' (launchers), and matches the image positions in DrawLoopImage.
    ''' </summary>
    Private Sub Form1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Dim mousePoint As Point

        Dim intX, intY As Integer

        mousePoint = PointToClient(MousePosition)

        intX = mousePoint.X
        intY = mousePoint.Y

        If mnuLaunch.Checked = True Then
            ' The topmost rectangle is slot 3, drawn at 282,186 from launcher_button_3, so the
            ' slot numbers run from the bottom up.
            If intX >= 282 And intY >= 186 And intX <= 339 And intY <= 232 Then
                StartLauncher(3)   'ボタン１
            End If
            If intX >= 282 And intY >= 232 And intX <= 315 And intY <= 270 Then
                StartLauncher(2)   'ボタン２
            End If
            If intX >= 282 And intY >= 270 And intX <= 320 And intY <= 310 Then
                StartLauncher(1)   'ボタン３
            End If
        End If

        If mnuPetoff.Checked = False Then
            ' Pet button area; PetTimer starts or stops the countdown.
            If intX >= 272 And intY >= 102 And intX <= 330 And intY <= 154 Then
                PetTimer()
            End If
        End If

        If mnuStpwOff.Checked = False Then
            ' Start, stop and reset buttons from left to right, which match the images
            ' DrawLoopImage draws at x 12, 60 and 110.
            If intX >= 22 And intY >= 261 And intX <= 74 And intY <= 314 Then
                OnstpwchStart()
            End If
            If intX >= 70 And intY >= 265 And intX <= 129 And intY <= 318 Then
                OnstpwchStop()
            End If
            If intX >= 127 And intY >= 270 And intX <= 178 And intY <= 310 Then
                OnstpwchReset()
            End If
        End If

    End Sub

    Private Sub Form1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Mono doesn't put NotifyIcon1 in components, so the icon leaves the tray here, on every exit.
        NotifyIcon1.Visible = False
        ' Everything below is copied from the form state into appSettings and written by
        ' SettingWrite. Load reads the same fields back, so a new persisted setting needs a line
        ' in both places.
        If Not flgEmergency Then
            appSettings.SoundSWStart = strSoundUSWStart
            appSettings.SoundSWStop = strSoundUSWStop
            appSettings.SoundSWReset = strSoundUSWReset
            appSettings.SoundPet = strSoundUPet
            appSettings.SoundInput = strSoundUInput
            appSettings.SoundInputSubmit = strSoundUInputSubmit
            appSettings.SoundWindowClose = strSoundUWindowClose
            appSettings.SoundAlarm = strSoundUAlarm
            appSettings.SoundTimeSignal = strSoundUTimeSignal
            appSettings.SoundFishingStart = strSoundUFishingStart
            appSettings.SoundFishingAlarm = strSoundUFishingAlarm
            appSettings.SoundFishingHook = strSoundUFishingHook
            appSettings.SoundPetBagStart = strSoundUPetBagStart
            appSettings.SoundPetBagAlarm = strSoundUPetBagAlarm


            ' Only skins 1 to 10 can be selected after Load; an ID of 0 is saved only when no skin
            ' was ever applied.
            appSettings.intSkinID = intSkinID

            appSettings.PetAutoMode = flgAutoTimer
            appSettings.PetType = strPetID

            appSettings.strAlarm = strAlarm
            appSettings.flgAlarm = mnuTimerAlarmEveryday.Checked

            appSettings.sukesuke = sukesuke

            appSettings.mnuMainOff = mnuMainOff.Checked

            appSettings.Launcher1 = strLauncher(1)
            appSettings.Launcher2 = strLauncher(2)
            appSettings.Launcher3 = strLauncher(3)

            appSettings.TopMost = TopMost
            ' The position is saved as it stands, and Load clamps it to the screen again.
            appSettings.DisplayTop = Top
            appSettings.DisplayLeft = Left
            appSettings.bmenuDisplayTop = intbmenuY
            appSettings.bmenuDisplayLeft = intbmenuX

            appSettings.DateShow = mnuDateshow.Checked
            appSettings.StpwOff = mnuStpwOff.Checked
            appSettings.Petoff = mnuPetoff.Checked
            appSettings.mnuLaunch = mnuLaunch.Checked
            appSettings.TimerInterval = tmrown
            appSettings.flgBmenu = flgBmenu

            appSettings.flgTimeSignal = mnuTimeSignal.Checked

            ' Today's date as a yyyyMMdd number. Load shows VersionCheck only when this stored
            ' value differs from the current date, so it appears on the first start of a day that
            ' follows an exit on another day.
            appSettings.VersionCheckDate = CInt((Format(DateTime.Now, "yyyyMMdd")))

            appSettings.strNtpUrl = strNtpUrl

            appSettings.SettingWrite()
        End If
    End Sub

    Public Sub mnuEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEnd.Click
        ' The tool windows close before this form, last opened first, while their Disposed
        ' handlers can still reach it. The palette's open state is kept for the next start.
        Dim flgBmenuOpen As Boolean = flgBmenu
        ' ToList takes a snapshot, because closing a form removes it from OpenForms while the loop
        ' is still running.
        For Each frm As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            If frm IsNot Me Then frm.Close()
        Next
        flgBmenu = flgBmenuOpen
        Application.Exit()
    End Sub

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Ctrl shortcuts: Q/W/E work the stopwatch, Z the pet timer, 1 to 3 the launchers, and
        ' Down/Up cycle through the skins.
        If e.Control Then

            'アルファベットの大文字と小文字の区別は行われません
            If e.KeyCode = Keys.Q Then
                OnstpwchStart()
            ElseIf e.KeyCode = Keys.W Then
                OnstpwchStop()
            ElseIf e.KeyCode = Keys.E Then
                OnstpwchReset()
            ElseIf e.KeyCode = Keys.Z Then
                PetTimer()
            ElseIf e.KeyCode = Keys.D1 Then
                StartLauncher(1)
            ElseIf e.KeyCode = Keys.D2 Then
                StartLauncher(2)
            ElseIf e.KeyCode = Keys.D3 Then
                StartLauncher(3)
            ElseIf e.KeyCode = Keys.Down Then
                ' Walks forward through the ten skins, wrapping at 10, and picks the first enabled
                ' one. Example: on skin 9 with only skins 1 to 9 present, i=10 is disabled, and
                ' i=11 maps to 1, which is chosen. The built-in skin 0 is never reached.
                Dim intSkinNext, intSkinMax, i, intSkin As Integer
                intSkinNext = intSkinID + 1
                intSkinMax = intSkinID + 10

                For i = intSkinNext To intSkinMax
                    If i <= 10 Then
                        intSkin = i
                    Else
                        intSkin = i - 10
                    End If
                    ' If no other skin is enabled, the loop ends on the current skin or on a
                    ' disabled one, and ChangeSkin then leaves the look unchanged.
                    If arymnuSkin(intSkin).Enabled = True Then
                        Exit For
                    End If
                Next
                ChangeSkin(intSkin)
            ElseIf e.KeyCode = Keys.Up Then
                Dim intSkinNext, intSkinMax, i, intSkin As Integer
                ' The built-in skin (0) walks down from 10, as if it came after 10.
                intSkinNext = If(intSkinID = 0, 11, intSkinID) - 1
                ' Example: on skin 1, intSkinNext is 0 and the loop runs 0 down to -9; i=0 maps to
                ' 10, so skin 10 is chosen when it exists, and otherwise 9, 8 and so on.
                intSkinMax = intSkinNext - 9

                For i = intSkinNext To intSkinMax Step -1
                    If i > 0 Then
                        intSkin = i
                    Else
                        intSkin = i + 10
                    End If
                    If arymnuSkin(intSkin).Enabled = True Then
                        Exit For
                    End If
                Next
                ChangeSkin(intSkin)
            End If
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form stays hidden while settings are applied, and is shown just before the first
        ' DrawLoopImage.
        Me.Visible = False

        ' SettingRead returns the settings object that every restore step below reads from.
        appSettings = appSettings.SettingRead()

        Dim i As Integer

        'リソース関係をロード
        Dim obj As New AllObject
        ' Both tables must load before anything is drawn, because DrawLoopImage and PlaySound read
        ' every image and sound from them.
        hasImageResource = obj.HashtableLoad("resource/OtherImg.dat")
        hasSoundResource = obj.HashtableLoad("resource/OtherSnd.dat")

        'リソースなかったら無理なので終わります
        If hasImageResource.Count = 0 Or hasSoundResource.Count = 0 Then
            ' Set before Application.Exit so the Disposed handler skips saving. Exit does not
            ' return from Load, so Exit Sub follows: the lines below need the resources.
            flgEmergency = True
            MsgBox("起動に失敗しました。。。" & vbCrLf & "リソースファイルが不正なのです。" & vbCrLf & "インストールし直してくださいまし。")
            Application.Exit()
            Exit Sub
        End If

        ' The built-in skin is the starting body; ChangeSkin later replaces it if a saved skin
        ' exists.
        BodyBitmap = hasImageResource("skin_default").Obj
        arymnuSkin(1) = mnuSkin01
        arymnuSkin(2) = mnuSkin02
        arymnuSkin(3) = mnuSkin03
        arymnuSkin(4) = mnuSkin04
        arymnuSkin(5) = mnuSkin05
        arymnuSkin(6) = mnuSkin06
        arymnuSkin(7) = mnuSkin07
        arymnuSkin(8) = mnuSkin08
        arymnuSkin(9) = mnuSkin09
        arymnuSkin(10) = mnuSkin10

        ' Looks for Skin/skin01 to skin10 relative to the working directory, preferring .gif over
        ' .png. A missing file disables its menu item, which makes that skin unselectable.
        For i = 1 To 10
            If File.Exists("Skin/skin" & Format(i, "00") & ".gif") Then
                aryBodyBitmap(i) = New Bitmap("Skin/skin" & Format(i, "00") & ".gif")
            ElseIf File.Exists("Skin/skin" & Format(i, "00") & ".png") Then
                aryBodyBitmap(i) = New Bitmap("Skin/skin" & Format(i, "00") & ".png")
            Else
                arymnuSkin(i).Enabled = False
            End If
        Next

        ' If the saved skin's file is gone, ChangeSkin returns early, and the built-in skin and an
        ' intSkinID of 0 stay.
        If appSettings.intSkinID <> 0 Then
            ChangeSkin(appSettings.intSkinID)
        End If

        strSoundUSWStart = appSettings.SoundSWStart
        strSoundUSWStop = appSettings.SoundSWStop
        strSoundUSWReset = appSettings.SoundSWReset
        strSoundUPet = appSettings.SoundPet
        strSoundUInput = appSettings.SoundInput
        strSoundUInputSubmit = appSettings.SoundInputSubmit
        strSoundUWindowClose = appSettings.SoundWindowClose
        strSoundUAlarm = appSettings.SoundAlarm
        strSoundUTimeSignal = appSettings.SoundTimeSignal
        strSoundUFishingStart = appSettings.SoundFishingStart
        strSoundUFishingAlarm = appSettings.SoundFishingAlarm
        strSoundUFishingHook = appSettings.SoundFishingHook
        strSoundUPetBagStart = appSettings.SoundPetBagStart
        strSoundUPetBagAlarm = appSettings.SoundPetBagAlarm

        'ランチャー設定
        If appSettings.Launcher1 <> Nothing Then
            setLauncher(1, appSettings.Launcher1)
        End If
        If appSettings.Launcher2 <> Nothing Then
            setLauncher(2, appSettings.Launcher2)
        End If
        If appSettings.Launcher3 <> Nothing Then
            setLauncher(3, appSettings.Launcher3)
        End If

        'メニュー的なもの
        mnuLaunch.Checked = appSettings.mnuLaunch

        'モニタの解像度によって表示位置を制限
        Top = appSettings.DisplayTop
        Left = appSettings.DisplayLeft
        ' Keeps the saved position within the primary screen. Example: a Top of 1500 on a
        ' 1080-high screen becomes 1080, and a negative Left becomes 0.
        If Top > intDisplayHeight Then
            Top = intDisplayHeight
        End If
        If Left > intDisplayWidth Then
            Left = intDisplayWidth
        End If
        If Top < 0 Then
            Top = 0
        End If
        If Left < 0 Then
            Left = 0
        End If

        tmrown = appSettings.TimerInterval
        ' Only exactly 480 ticks the eight-minute item; any other stored interval is kept in
        ' tmrown with the item unchecked.
        If tmrown = 480 Then
            mnuTmrPet8.Checked = True
        Else
            mnuTmrPet8.Checked = False
        End If

        '各種ボタンの表示非表示
        mnuStpwOff.Checked = appSettings.StpwOff
        mnuPetoff.Checked = appSettings.Petoff
        TopMost = appSettings.TopMost
        mnuOverTop.Checked = appSettings.TopMost
        mnuDateshow.Checked = appSettings.DateShow
        ' Fills the date label straight away instead of waiting for the first clock tick.
        DateShowMove()

        mnuMainOff.Checked = appSettings.mnuMainOff
        ' A checked mnuMainOff hides the time, date, stopwatch and message labels.
        If mnuMainOff.Checked = True Then
            MainDispwrite(False)
        Else
            MainDispwrite(True)
        End If


        ''追加項目
        setSukesuke(appSettings.sukesuke)


        strAlarm = appSettings.strAlarm
        If appSettings.flgAlarm = True Then
            mnuTimerAlarmSet.Checked = True
            mnuTimerAlarmEveryday.Checked = True
        End If

        flgBmenu = appSettings.flgBmenu

        intbmenuX = appSettings.bmenuDisplayLeft
        intbmenuY = appSettings.bmenuDisplayTop

        ' The palette reopens if it was open at the last exit.
        If flgBmenu Then
            mnuBmenu.Checked = True
            bmenu.Show()
        End If

        tmrClock.Start()

        timeDisp.Text = Format(Date.Now, "HH:mm:ss")

        flgPetTimerDisp = False

        ' Any ID without a case leaves the message label blank.
        LabelPropertyList(mainDispMess, -1)

        strPetID = appSettings.PetType
        If strPetID = "pet_piyo" Then
            mnuTmrPetPiyo.Checked = True
        ElseIf strPetID = "pet_suzaku" Then
            mnuTmrPetSuzaku.Checked = True
        End If
        flgAutoTimer = appSettings.PetAutoMode
        mnuAutoMode.Checked = flgAutoTimer

        ContextMenuStrip = mnuPopup
        ' With the border removed, the window consists only of what is drawn on it.
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.None 'ボーダーを非表示にする


        ' Pixels in the form's background colour become see-through, so only the drawn images and
        ' labels show.
        TransparencyKey = BackColor

        ' The stored number is compared with today's formatted date.
        If appSettings.VersionCheckDate <> Format(Date.Now, "yyyyMMdd") Then
            VersionCheck.Show()
        End If

        'その他
        mnuTimeSignal.Checked = appSettings.flgTimeSignal

        strNtpUrl = appSettings.strNtpUrl

        Visible = True

        ' Paints the composite for the first time once the window is visible; before Visible is
        ' set, nothing drawn here would appear.
        DrawLoopImage()
    End Sub

    Private Sub tmrClock_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrClock.Tick
        ' The time text is set first because the alarm check below parses timeDisp.Text, not the
        ' clock.
        timeDisp.Text = Format(Date.Now, "HH:mm:ss")
        PetTimerDraw()
        DateShowMove()


        '-------アラーム-----
        If mnuTimerAlarmSet.Checked = True And flgAlarmAlert = False Then
            Dim aryAlarm() As String
            Dim intHH, intMM, intSS As Object
            aryAlarm = timeDisp.Text.Split(":")
            intHH = CInt(aryAlarm(0))
            intMM = CInt(aryAlarm(1))
            intSS = CInt(aryAlarm(2))

            Dim aryAlarmSet() As String
            Dim intAlarmHH, intAlarmMM, intAlarmSS As Object
            aryAlarmSet = strAlarm.Split(":")
            intAlarmHH = CInt(aryAlarmSet(0))
            intAlarmMM = CInt(aryAlarmSet(1))
            intAlarmSS = CInt(aryAlarmSet(2))

            Dim intAlarmNowHH, intAlarmNowMM, intAlarmNowSS
            intAlarmNowHH = intHH
            intAlarmNowMM = intMM
            intAlarmNowSS = intSS

            Dim intAlarmMoveHH, intAlarmMoveMM, intAlarmMoveSS
            intAlarmMoveHH = intAlarmNowHH
            intAlarmMoveMM = intAlarmNowMM
            ' Now minus 5 seconds, borrowing down through minutes and hours. Example: 00:00:02
            ' becomes -3 s, then 57 s with -1 min, then 59 min with -1 h, then hour 23, giving
            ' 23:59:57.
            intAlarmMoveSS = intAlarmNowSS - 5

            If intAlarmMoveSS < 0 Then
                intAlarmMoveMM = intAlarmMoveMM - 1
                intAlarmMoveSS = intAlarmMoveSS + 60
            End If

            If intAlarmMoveMM < 0 Then
                intAlarmMoveHH = intAlarmMoveHH - 1
                intAlarmMoveMM = intAlarmMoveMM + 60
            End If

            If intAlarmMoveHH < 0 Then
                intAlarmMoveHH = intAlarmMoveHH + 24
            End If

            Dim intAlarmNow, intAlarmIN, intAlarmOUT As Integer
            ' Each part is padded to two digits and the resulting string is converted to an
            ' Integer. Example: 07:30:02 becomes "073002", which is 73002, so the numeric order
            ' matches the time order within a day.
            intAlarmNow = Format(intAlarmNowHH, "00") & Format(intAlarmNowMM, "00") & Format(intAlarmNowSS, "00")
            intAlarmIN = Format(intAlarmHH, "00") & Format(intAlarmMM, "00") & Format(intAlarmSS, "00")
            intAlarmOUT = Format(intAlarmMoveHH, "00") & Format(intAlarmMoveMM, "00") & Format(intAlarmMoveSS, "00")

            ' Example: at 07:30:02 with the alarm at 07:30:00, Now=73002, IN=73000 and OUT=72957,
            ' so 72957 ≤ 73000 ≤ 73002 and the alarm fires.
            If InAlarmWindow(intAlarmNow, intAlarmIN, intAlarmOUT) Then
                'アラーム発動
                flgAlarmAlert = True

                Refresh()
                ' An everyday alarm stays set for the next day; otherwise the alarm switches
                ' itself off after firing.
                If mnuTimerAlarmEveryday.Checked = True Then

                Else
                    mnuTimerAlarmSet.Checked = False
                End If

                ' Redraws without the alarm mark if the alarm was switched off, then shows the
                ' alarm message and plays the alarm sound.
                DrawLoopImage()

                LabelPropertyList(mainDispMess, 7)
                PlaySound(strSoundAlarm)
            End If
        ElseIf mnuTimerAlarmSet.Checked = True And flgAlarmAlert = True Then
            Dim aryAlarm() As String
            Dim intHH, intMM, intSS As Object
            aryAlarm = timeDisp.Text.Split(":")
            intHH = CInt(aryAlarm(0))
            intMM = CInt(aryAlarm(1))
            intSS = CInt(aryAlarm(2)) - 10

            If intSS < 0 Then
                intMM -= 1
                intSS += 60
            End If

            If intMM < 0 Then
                intHH -= 1
                intMM += 60
            End If

            If intHH < 0 Then
                intHH = intHH + 24
            End If


            Dim aryAlarmSet() As String
            Dim intAlarmHH, intAlarmMM, intAlarmSS As Object
            aryAlarmSet = strAlarm.Split(":")
            intAlarmHH = CInt(aryAlarmSet(0))
            intAlarmMM = CInt(aryAlarmSet(1))
            intAlarmSS = CInt(aryAlarmSet(2))

            Dim intAlarmNowHH, intAlarmNowMM, intAlarmNowSS
            intAlarmNowHH = intHH
            intAlarmNowMM = intMM
            intAlarmNowSS = intSS

            Dim intAlarmMoveHH, intAlarmMoveMM, intAlarmMoveSS
            intAlarmMoveHH = intAlarmNowHH
            intAlarmMoveMM = intAlarmNowMM
            intAlarmMoveSS = intAlarmNowSS - 5

            If intAlarmMoveSS < 0 Then
                intAlarmMoveMM = intAlarmMoveMM - 1
                intAlarmMoveSS = intAlarmMoveSS + 60
            End If

            If intAlarmMoveMM < 0 Then
                intAlarmMoveHH = intAlarmMoveHH - 1
                intAlarmMoveMM = intAlarmMoveMM + 60
            End If

            If intAlarmMoveHH < 0 Then
                intAlarmMoveHH = intAlarmMoveHH + 24
            End If

            Dim intAlarmNow, intAlarmIN, intAlarmOUT As Integer
            intAlarmNow = Format(intAlarmNowHH, "00") & Format(intAlarmNowMM, "00") & Format(intAlarmNowSS, "00")
            intAlarmIN = Format(intAlarmHH, "00") & Format(intAlarmMM, "00") & Format(intAlarmSS, "00")
            intAlarmOUT = Format(intAlarmMoveHH, "00") & Format(intAlarmMoveMM, "00") & Format(intAlarmMoveSS, "00")

            ' Example: the alarm is at 07:30:00 and the time is 07:30:12. The shifted Now is 73002
            ' and OUT is 72957, so the test passes and the flag clears, readying the next pass.
            If InAlarmWindow(intAlarmNow, intAlarmIN, intAlarmOUT) Then
                flgAlarmAlert = False
            End If


        End If

        '-------時報--------
        If mnuTimeSignal.Checked = True And flgTimeSignal = False Then
            Dim dtNow As Date = Date.Now
            Dim intAlarmNowHH, intAlarmNowMM, intAlarmNowSS
            intAlarmNowHH = dtNow.Hour
            intAlarmNowMM = dtNow.Minute
            intAlarmNowSS = dtNow.Second

            Dim intAlarmHH, intAlarmMM, intAlarmSS
            intAlarmHH = intAlarmNowHH
            intAlarmMM = 0
            intAlarmSS = 0

            Dim intAlarmMoveHH, intAlarmMoveMM, intAlarmMoveSS
            intAlarmMoveHH = intAlarmNowHH
            intAlarmMoveMM = intAlarmNowMM
            intAlarmMoveSS = intAlarmNowSS - 5

            If intAlarmMoveSS < 0 Then
                intAlarmMoveMM = intAlarmMoveMM - 1
                intAlarmMoveSS = intAlarmMoveSS + 60
            End If

            If intAlarmMoveMM < 0 Then
                intAlarmMoveHH = intAlarmMoveHH - 1
                intAlarmMoveMM = intAlarmMoveMM + 60
            End If

            If intAlarmMoveHH < 0 Then
                intAlarmMoveHH = intAlarmMoveHH + 24
            End If

            Dim intAlarmNow, intAlarmIN, intAlarmOUT As Integer
            intAlarmNow = Format(intAlarmNowHH, "00") & Format(intAlarmNowMM, "00") & Format(intAlarmNowSS, "00")
            intAlarmIN = Format(intAlarmHH, "00") & Format(intAlarmMM, "00") & Format(intAlarmSS, "00")
            intAlarmOUT = Format(intAlarmMoveHH, "00") & Format(intAlarmMoveMM, "00") & Format(intAlarmMoveSS, "00")

            ' Example: at 14:00:03, Now=140003, IN=140000 and OUT=135958, so it fires. At
            ' 00:00:03, OUT is 235958, which is greater than Now=3, so the wrap rule in
            ' InAlarmWindow applies.
            If InAlarmWindow(intAlarmNow, intAlarmIN, intAlarmOUT) Then
                flgTimeSignal = True

                ' A failure while setting the message must not stop the signal sound, so errors
                ' are ignored here.
                Try
                    AlarmMessage(intAlarmNowHH)
                Catch

                End Try
                PlaySound(strSoundTimeSignal)
            End If
        ElseIf mnuTimeSignal.Checked = True And flgTimeSignal = True Then
            Dim dtNow As Date = Date.Now
            Dim intAlarmNowHH, intAlarmNowMM, intAlarmNowSS
            intAlarmNowHH = dtNow.Hour
            intAlarmNowMM = dtNow.Minute
            ' Example: at 14:00:32 the shifted time is 14:00:02, so Now=140002, IN=140000 and
            ' OUT=135957. The test passes, the message is cleared and the hourly signal is armed
            ' again.
            intAlarmNowSS = dtNow.Second - 30

            If intAlarmNowSS < 0 Then
                intAlarmNowMM = intAlarmNowMM - 1
                intAlarmNowSS = intAlarmNowSS + 60
            End If

            If intAlarmNowMM < 0 Then
                intAlarmNowHH = intAlarmNowHH - 1
                intAlarmNowMM = intAlarmNowMM + 60
            End If

            If intAlarmNowHH < 0 Then
                intAlarmNowHH = intAlarmNowHH + 24
            End If


            Dim intAlarmHH, intAlarmMM, intAlarmSS
            intAlarmHH = intAlarmNowHH
            intAlarmMM = 0
            intAlarmSS = 0

            Dim intAlarmMoveHH, intAlarmMoveMM, intAlarmMoveSS
            intAlarmMoveHH = intAlarmNowHH
            intAlarmMoveMM = intAlarmNowMM
            intAlarmMoveSS = intAlarmNowSS - 5

            If intAlarmMoveSS < 0 Then
                intAlarmMoveMM = intAlarmMoveMM - 1
                intAlarmMoveSS = intAlarmMoveSS + 60
            End If

            If intAlarmMoveMM < 0 Then
                intAlarmMoveHH = intAlarmMoveHH - 1
                intAlarmMoveMM = intAlarmMoveMM + 60
            End If

            If intAlarmMoveHH < 0 Then
                intAlarmMoveHH = intAlarmMoveHH + 24
            End If

            Dim intAlarmNow, intAlarmIN, intAlarmOUT As Integer
            intAlarmNow = Format(intAlarmNowHH, "00") & Format(intAlarmNowMM, "00") & Format(intAlarmNowSS, "00")
            intAlarmIN = Format(intAlarmHH, "00") & Format(intAlarmMM, "00") & Format(intAlarmSS, "00")
            intAlarmOUT = Format(intAlarmMoveHH, "00") & Format(intAlarmMoveMM, "00") & Format(intAlarmMoveSS, "00")

            If InAlarmWindow(intAlarmNow, intAlarmIN, intAlarmOUT) Then
                LabelPropertyList(mainDispMess, -1)
                flgTimeSignal = False
            End If

        End If



    End Sub

    ''' <summary>
    ''' True when IN lies between OUT and Now, all packed as HHMMSS. Just after midnight OUT wraps
    ''' to the previous day (OUT > Now), and the window is then the times after OUT or up to Now.
    ''' </summary>
    Private Function InAlarmWindow(ByVal intAlarmNow As Integer, ByVal intAlarmIN As Integer, ByVal intAlarmOUT As Integer) As Boolean
        ' Wrap case: at Now=3 (00:00:03) with OUT=235958, an alarm IN of 0 passes through Now ≥
        ' IN, and an IN of 235959 passes through IN ≥ OUT.
        If intAlarmOUT > intAlarmNow Then
            Return intAlarmNow >= intAlarmIN Or intAlarmIN >= intAlarmOUT
        End If
        Return intAlarmNow >= intAlarmIN And intAlarmIN >= intAlarmOUT
    End Function

    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        'クリックした場所の座標をフォームのクライアント座標から取得する
        If flgMove = False Then    '==============１回目

            '押された点を記憶
            intPointX = e.X
            intPointY = e.Y

        End If
        flgMove = True


    End Sub

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        If flgMove Then

            'フォームのTopとLeftに、移動量を反映
            Me.Top = Me.Top + e.Y - intPointY
            Me.Left = Me.Left + e.X - intPointX

        Else
            Dim mousePoint As Point

            Dim intX, intY As Integer

            ' When not dragging, the hover position picks a tooltip and the cursor shape, using
            ' the same rectangles as Form1_Click.
            mousePoint = PointToClient(MousePosition)

            intX = mousePoint.X
            intY = mousePoint.Y

            Dim cur As Boolean
            cur = False

            If mnuLaunch.Checked Then
                If intX >= 282 And intY >= 186 And intX <= 339 And intY <= 232 Then
                    cur = True
                    If strLauncher(3) = "" Then
                        ToolTip.SetToolTip(Me, "ランチャーボタン3")
                    Else
                        ToolTip.SetToolTip(Me, strLauncher(3))
                    End If
                End If
                If intX >= 282 And intY >= 232 And intX <= 315 And intY <= 270 Then
                    cur = True
                    If strLauncher(2) = "" Then
                        ToolTip.SetToolTip(Me, "ランチャーボタン2")
                    Else
                        ToolTip.SetToolTip(Me, strLauncher(2))
                    End If
                End If
                If intX >= 282 And intY >= 270 And intX <= 320 And intY <= 310 Then
                    cur = True
                    If strLauncher(1) = "" Then
                        ToolTip.SetToolTip(Me, "ランチャーボタン1")
                    Else
                        ToolTip.SetToolTip(Me, strLauncher(1))
                    End If
                End If
            End If

            If mnuPetoff.Checked = False Then
                ' The pet's click area sets the hand cursor, but its tooltip uses the smaller
                ' rectangle further down.
                If intX >= 272 And intY >= 102 And intX <= 330 And intY <= 154 Then
                    cur = True
                End If
            End If

            If mnuStpwOff.Checked = False Then
                If intX >= 22 And intY >= 261 And intX <= 74 And intY <= 314 Then
                    ToolTip.SetToolTip(Me, "ストップウォッチ：スタート！Ctrl+Q")
                    cur = True
                End If
                If intX >= 70 And intY >= 265 And intX <= 129 And intY <= 318 Then
                    ToolTip.SetToolTip(Me, "ストップウォッチ：ストップ！Ctrl+W")
                    cur = True
                End If
                If intX >= 127 And intY >= 270 And intX <= 178 And intY <= 310 Then
                    ToolTip.SetToolTip(Me, "ストップウォッチ：リセットです！Ctrl+E")
                    cur = True
                End If
            End If

            If mnuPetoff.Checked = False Then
                If intX >= 285 And intY >= 112 And intX <= 336 And intY <= 152 Then
                    ToolTip.SetToolTip(Me, "ペットのごはんタイマーのスタート/ストップボタン" & vbCrLf & "Ctrl+Zでも操作できますよ♪")
                    cur = True
                End If
            End If

            ' Repaints on every hover move, so the directly drawn images are restored after
            ' tooltips or cursor changes.
            DrawLoopImage()

            If cur = True Then
                Cursor = Cursors.Hand
            Else
                ' Outside every button the tooltip is cleared and the cursor returns to the arrow.
                ToolTip.SetToolTip(Me, "")
                Cursor = Cursors.Arrow
            End If


        End If
    End Sub

    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp

        Dim intPetoff, intMainoff As Integer

        ' How far the form may hang past the right screen edge: 95 px when both the pet and the
        ' launchers are hidden, and 30 px otherwise.
        If mnuPetoff.Checked = True And mnuLaunch.Checked = False Then
            intPetoff = -95
        Else
            intPetoff = -30  'ランチャーあり
        End If

        ' How far it may hang past the left edge: 170 px when both the main display and the
        ' stopwatch are hidden, and 12 px otherwise.
        If mnuMainOff.Checked = True And mnuStpwOff.Checked = True Then
            intMainoff = 170  '左端からこんくらい外まで
        Else
            intMainoff = 12
        End If

        If flgMove Then
            ' Clamps take effect only after a drag. Example: on a 1920-wide screen with a 400-wide
            ' form and no pet or launchers, Left is capped at 1920-400+95=1615. Top is kept
            ' between -70 and 10 px below the screen bottom.
            If Me.Top > (intDisplayHeight - Me.Height + 10) Then
                Me.Top = intDisplayHeight - Me.Height + 10
            End If
            If Me.Left > (intDisplayWidth - Me.Width - intPetoff) Then
                Me.Left = (intDisplayWidth - Me.Width - intPetoff)
            End If
            If Me.Top < 0 - 70 Then
                Me.Top = 0 - 70
            End If
            If Me.Left < 0 - intMainoff Then
                Me.Left = 0 - intMainoff
            End If
        End If
        flgMove = False
        ' Clearing the grab point lets the next MouseDown record a fresh one.
        intPointY = Nothing
        intPointX = Nothing
    End Sub


    Public Sub setSukesuke(ByVal dblOpacity As Double)

        ' Stored so that Disposed saves it; bmenu is given the same opacity as this form.
        sukesuke = dblOpacity

        Me.Opacity = sukesuke
        bmenu.Opacity = sukesuke

    End Sub

    ''' <summary>
    ''' Builds the whole window image off screen and then copies it onto the window in one pass.
    ''' Drawing through CreateGraphics is not kept when the window repaints, so callers run Refresh
    ''' first and this afterwards.
    ''' </summary>
    Public Sub DrawLoopImage()

        ' The buffer matches the form's size, so images placed beyond the form's bounds are cut
        ' off.
        Dim map As New Bitmap(Me.Width, Me.Height)
        Dim g As Graphics = Graphics.FromImage(map)

        Try

            ' Draw order sets the layering: balloon shadow, launchers, stopwatch buttons and pet
            ' first, then the body skin over them, then the alarm mark on top.
            If mnuMainOff.Checked = False Then
                g.DrawImage(hasImageResource("fukidashi_shadow").Obj, 14, 144)
            End If

            If mnuLaunch.Checked Then
                g.DrawImage(hasImageResource("launcher_button_3").Obj, 282, 186)
                g.DrawImage(hasImageResource("launcher_button_2").Obj, 282, 227)
                g.DrawImage(hasImageResource("launcher_button_1").Obj, 282, 270)
            End If

            If mnuStpwOff.Checked = False Then
                g.DrawImage(hasImageResource("start_button").Obj, 12, 265)
                g.DrawImage(hasImageResource("stop_button").Obj, 60, 265)
                g.DrawImage(hasImageResource("reset_button").Obj, 110, 265)
            End If

            If mnuPetoff.Checked = False Then

                Dim PetBitmap As Bitmap
                ' The pet image is drawn at its own size, and its key comes from strPetID.
                PetBitmap = hasImageResource(strPetID).Obj

                g.DrawImage(PetBitmap, 285, 112, PetBitmap.Width, PetBitmap.Height)

                If flgAutoTimer = True Then
                    g.DrawImage(hasImageResource("autotimer_lamp").Obj, 316, 96)
                End If

                If flgPetTimerDisp = True Then
                    g.DrawImage(hasImageResource("pet_fukidashi").Obj, 269, 153)
                End If
            End If

            ' BodyBitmap is either the built-in skin or the copy made by ChangeSkin.
            g.DrawImage(BodyBitmap, 116, 58)

            If mnuTimerAlarmSet.Checked = True Then
                g.DrawImage(hasImageResource("alarm_mark").Obj, 150, 110)
            End If

            Dim g2 As System.Drawing.Graphics = Me.CreateGraphics
            g2.DrawImage(map, 0, 0)
            g2.Dispose()
            map.Dispose()
            g.Dispose()
            ' The copied composite covers the countdown area, so the pet countdown is painted
            ' again on top.
            If mnuPetoff.Checked = False And flgPetTimerDisp = True Then
                PetTimerDraw()
            End If

        Catch ex As Exception
            Dim objLog As New PutLog
            objLog.putlog(ex.ToString)
        End Try


    End Sub

    Private Sub DateShowMove()
        '曜日表示
        Select Case Weekday(Now)
            Case 1
                dayshow = "Sun"
            Case 2
                dayshow = "Mon"
            Case 3
                dayshow = "Tue"
            Case 4
                dayshow = "Wed"
            Case 5
                dayshow = "Thu"
            Case 6
                dayshow = "Fri"
            Case 7
                dayshow = "Sat"
        End Select

        ' Runs on every clock tick, so the date label updates after midnight and follows the menu
        ' toggle right away.
        If mnuDateshow.Checked = True Then
            DateDisp.Text = Format(Today, "yyyy/MM/dd/") & dayshow
        Else
            DateDisp.Text = ""
        End If
    End Sub

    Private Sub MainDispwrite(ByVal flgDisp As Boolean)

        ' Shows or hides the four labels that make up the main display together.
        timeDisp.Visible = flgDisp

        DateDisp.Visible = flgDisp

        timeDispSTW.Visible = flgDisp

        mainDispMess.Visible = flgDisp

    End Sub

    Private Sub AlarmMessage(ByVal intAlarmNowHH As Integer)

        ' Clears the label first, so an hour without a case leaves an empty white balloon.
        mainDispMess.Text = ""
        mainDispMess.BackColor = Color.White

        ' One message per hour from 0 to 23, each with its own font size and position tuned to fit
        ' the balloon.
        Select Case intAlarmNowHH
            Case 0
                mainDispMess.Text = "0時です! てか24時？" & vbCrLf & "夜はこれから♪"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(42, 169)
            Case 1
                mainDispMess.Text = "1時でーす！" & vbCrLf & "まだまだ夜更かし中？"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.Location = New Point(43, 169)
            Case 2
                mainDispMess.Text = "夜中の2時だよ" & vbCrLf & "さすがにちょっと眠いかも…"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 8.25, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(40, 169)
            Case 3
                mainDispMess.Text = "丑三つ時～" & vbCrLf & "もしかして今夜オール？"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(43, 169)
            Case 4
                mainDispMess.Text = "ぐーぐー…"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(60, 169)
            Case 5
                mainDispMess.Text = "むにゃむにゃ…" & vbCrLf & "もうちょっと寝かせて～"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 8.25, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(41, 169)
            Case 6
                mainDispMess.Text = "早起きさん？" & vbCrLf & "朝6時でーす♪"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(60, 164)
            Case 7
                mainDispMess.Text = "7時だよ～！" & vbCrLf & "おはよ～♪"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(67, 164)
            Case 8
                mainDispMess.Text = "8時ですよん" & vbCrLf & "ごはん食べた？"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(59, 164)
            Case 9
                mainDispMess.Text = "9時でーす" & vbCrLf & "お出かけかにゃ？"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(55, 165)
            Case 10
                mainDispMess.Text = "10時ー！" & vbCrLf & "いいお天気かな？"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(55, 165)
            Case 11
                mainDispMess.Text = "11時だよ～" & vbCrLf & "にゃきーーん！"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(56, 164)
            Case 12
                mainDispMess.Text = "お昼だよ～♪" & vbCrLf & "さぁ、ごはんだー！"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(54, 166)
            Case 13
                mainDispMess.Text = "1時です" & vbCrLf & "お昼休みも終わり？"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(47, 164)
            Case 14
                mainDispMess.Text = "2時です～" & vbCrLf & "ちょっとウトウト…"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(51, 164)
            Case 15
                mainDispMess.Text = "3時ー！" & vbCrLf & "おやつの時間♪"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(53, 164)
            Case 16
                mainDispMess.Text = "4時です" & vbCrLf & "もう一がんばり！"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(53, 164)
            Case 17
                mainDispMess.Text = "5時だよ" & vbCrLf & "遊びに行こうよ♪"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(53, 164)
            Case 18
                mainDispMess.Text = "6時だよん" & vbCrLf & "何しよっか～？"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(54, 164)
            Case 19
                mainDispMess.Text = "7時です" & vbCrLf & "そろそろ晩ご飯にしよ？"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 8.25, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(44, 168)
            Case 20
                mainDispMess.Text = "8時～" & vbCrLf & "まったりまったり♪"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(54, 164)
            Case 21
                mainDispMess.Text = "9時だよ～" & vbCrLf & "何して遊ぼっか？"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(54, 164)
            Case 22
                mainDispMess.Text = "10時でーす" & vbCrLf & "ごろごろ～ん♪"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(54, 164)
            Case 23
                mainDispMess.Text = "11時だよ～" & vbCrLf & "遊び足りないにゃ…"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(50, 166)
            Case 27
                mainDispMess.Text = "魔の刻に迷いし者よ…" & vbCrLf & "汝の刻は今刻みを止める…"
                mainDispMess.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                mainDispMess.BackColor = Color.White
                mainDispMess.Location = New Point(45, 169)
        End Select

    End Sub


    Public Sub LabelPropertyList(ByVal lblTarget As Label, ByVal intPropertyID As Integer)

        ' Only text, background and location are reset here. A font, size or alignment set by an
        ' earlier case stays on the label until another case sets it again.
        lblTarget.Text = ""
        lblTarget.BackColor = Color.White
        lblTarget.Location = New Point(45, 169)

        ' IDs: 0 pet hungry, 1 stopwatch running, 2 to 6 tool windows and fishing, 7 alarm firing,
        ' 8 alarm set, 9 to 14 other tool windows, 15 clock synced. Any other ID, such as -1,
        ' clears the message.
        Select Case intPropertyID
            Case 0  'PET表示だしてる
                lblTarget.Text = "はやく" & vbCrLf & "ごはんあげて～＞＜"
                lblTarget.Font = New Font("ＭＳ Ｐゴシック", 8.25, FontStyle.Bold)
                lblTarget.BackColor = Color.White
                lblTarget.Location = New Point(45, 169)
                lblTarget.TextAlign = ContentAlignment.MiddleCenter
            Case 1 'ストップウォッチ計測中
                lblTarget.Size = New Size(115, 12)
                lblTarget.Text = "時間を計ってるよ～"
                lblTarget.Font = New Font("ＭＳ Ｐゴシック", 8.25, FontStyle.Bold)
                lblTarget.BackColor = Color.White
                lblTarget.Location = New Point(45, 180)
            Case 2  '電卓起動！
                lblTarget.Text = "電卓起動！計算計算♪"
                lblTarget.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                lblTarget.Location = New Point(40, 176)
            Case 3  'ランチャー
                lblTarget.Text = "お友達はどこかにゃ？"
                lblTarget.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                lblTarget.Location = New Point(44, 176)
            Case 4  'おばけモード
                lblTarget.Text = "ひゅ～どろろん♪"
                lblTarget.Font = New Font("ＭＳ Ｐゴシック", 8.25, FontStyle.Bold)
                lblTarget.Location = New Point(53, 175)
            Case 5  '釣り
                lblTarget.Text = "ルビー釣れるかにゃ？"
                lblTarget.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                lblTarget.Location = New Point(44, 178)
            Case 6  '釣りど
                lblTarget.Text = "なに釣れたのー？？"
                lblTarget.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                lblTarget.Location = New Point(47, 175)
            Case 7  'アラーム時間
                lblTarget.Text = "時間だよ～♪"
                lblTarget.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                lblTarget.Location = New Point(62, 175)
            Case 8  'アラームセット
                lblTarget.Text = "時間になったら教えるね！"
                lblTarget.Font = New Font("ＭＳ Ｐゴシック", 8, FontStyle.Regular)
                lblTarget.Location = New Point(40, 180)
            Case 9  'ドロペナ計算
                lblTarget.Text = "このバイル" & vbCrLf & "ドロペナ発生してる？"
                lblTarget.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                lblTarget.Location = New Point(43, 168)
            Case 10 'ペットおべんとかばんモード
                lblTarget.Text = "育つかな？"
                lblTarget.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                lblTarget.Location = New Point(65, 170)
            Case 11 'ペットおべんとかばん〆
                lblTarget.Text = "育ったかな？？"
                lblTarget.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                lblTarget.Location = New Point(65, 170)
            Case 12  'ペットデータベース起動
                lblTarget.Text = "ペットのこと" & vbCrLf & "調べちゃおー♪"
                lblTarget.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                lblTarget.Location = New Point(56, 165)
            Case 13  'ヘルプ起動
                lblTarget.Text = "ヘルプを" & vbCrLf & "表示します♪"
                lblTarget.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                lblTarget.Location = New Point(63, 165)
            Case 14  'アイテムデータベース起動
                lblTarget.Text = "このアイテム、" & vbCrLf & "なんだっけ？"
                lblTarget.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                lblTarget.Location = New Point(63, 165)
            Case 15  'NTP時間あわせ完了
                lblTarget.Text = "時間の修正、" & vbCrLf & "完了しましたっ♪"
                lblTarget.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                lblTarget.Location = New Point(60, 167)
            Case 99 '予備
                lblTarget.Text = "とりあえず予備"
                lblTarget.Width = 100
                lblTarget.Height = 100
        End Select

        ' Repaints so the window image matches the message that was just set.
        DrawLoopImage()

    End Sub

#Region "タイマー表示"
    Private Sub CallLaunch(ByVal intLaunch As Integer)
        If mnuLaunch.Checked = False Then
            Exit Sub
        End If
        If strLauncher(intLaunch) <> Nothing Then
            OpenLauncherFile(strLauncher(intLaunch))
        End If
    End Sub

    Private Sub tmrPet_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrPet.Tick

        ' Auto mode restarts the countdown on each tick; the interval stays tmrown seconds, so the
        ' cycle repeats until stopped.
        If mnuAutoMode.Checked = True Then
            swcPet.Stop()
            swcPet.Reset()

            swcPet.Start()
            PlaySound(strSoundPet)
            PlaySound(strSoundPet)
            PlaySound(strSoundPet)
        ElseIf mnuAutoMode.Checked = False Then

            ' Without auto mode the countdown is not restarted; the timer then rings every 3
            ' seconds, and the display counts up past zero with a minus sign.
            tmrPet.Interval = 3000

            PlaySound(strSoundPet)

        End If
        ' Both modes show the hungry-pet message.
        LabelPropertyList(mainDispMess, 0)
    End Sub

    Private Sub PetTimer()

        If mnuPetoff.Checked = True Then
            Exit Sub
        End If

        ' Intervals below 5 seconds are refused before any state changes.
        If tmrown < 5 Then
            MsgBox("タイマー間隔が不正（５秒未満）です。" & vbCrLf & "設定し直してください。")
            Exit Sub
        End If

        flgPetTimerDisp = True
        ' The eight-minute item overrides any interval entered elsewhere when the countdown is
        ' started.
        If mnuTmrPet8.Checked = True Then
            tmrown = 480
        End If

        ' Start: tmrPet rings after tmrown seconds and swcPet measures progress for PetTimerDraw.
        ' Stop: both halt, the balloon is hidden, and Refresh clears the last painted countdown.
        If flgTimer = False Then
            PlaySound(strSoundPet)
            tmrPet.Interval = tmrown * 1000
            tmrPet.Start()

            swcPet.Reset()
            swcPet.Start()
            flgTimer = True
        Else
            tmrPet.Stop()
            swcPet.Stop()
            flgTimer = False
            flgPetTimerDisp = False

            LabelPropertyList(mainDispMess, -1)
            Refresh()
        End If
        DrawLoopImage()
    End Sub

    Private Sub PetTimerDraw()
        If mnuPetoff.Checked = True Then
            Exit Sub
        End If


        ' Remaining seconds, rounded to a whole number when converted to Long. Example: tmrown 240
        ' with 100,200 ms elapsed gives 139.8, which becomes 140 and shows "02:20".
        Dim lngLeft As Long = tmrown - swcPet.ElapsedMilliseconds / 1000
        Dim flgOverdue As Boolean

        ' Overdue time shows as a positive value with a leading minus. Example: 250,400 ms elapsed
        ' on 240 gives -10.4, which becomes -10 and shows "-00:10".
        If lngLeft < 0 Then
            lngLeft = lngLeft * -1
            flgOverdue = True
        Else
            flgOverdue = False
        End If

        ' Painted straight onto the window at 289,169 inside the pet balloon, so this runs each
        ' clock tick and after each DrawLoopImage.
        If flgPetTimerDisp = True Then
            Dim txtLabelPetTimer As New Bitmap(50, 25)
            Dim g As System.Drawing.Graphics = Graphics.FromImage(txtLabelPetTimer)
            g.FillRectangle(Brushes.White, 0, 0, 40, 14)
            Dim fontLabelPetTimer As New Font("Arial", 11, FontStyle.Bold)

            g.DrawString(IIf(flgOverdue, "-", "") + Format(lngLeft \ 60, "00") + ":" + Format(lngLeft Mod 60, "00"), fontLabelPetTimer, Brushes.Black, 0, 0)
            Dim g2 As System.Drawing.Graphics = Me.CreateGraphics
            g2.DrawImage(txtLabelPetTimer, 289, 169)
            fontLabelPetTimer.Dispose()
            g.Dispose()
            g2.Dispose()
            txtLabelPetTimer.Dispose()
        End If
    End Sub

    Public Sub mnuTmrPet8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTmrPet8.Click
        ' Toggles between 480 and 240 seconds; a countdown that is already running keeps the
        ' interval it started with.
        mnuTmrPet8.Checked = Not mnuTmrPet8.Checked

        If mnuTmrPet8.Checked = True Then
            tmrown = 480
        ElseIf mnuTmrPet8.Checked = False Then
            tmrown = 240
        End If
        ' Keeps the matching item in bmenu in step.
        bmenu.BmenuPet8minCheck()
    End Sub

    Public Sub mnuAutoMode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAutoMode.Click
        mnuAutoMode.Checked = Not mnuAutoMode.Checked

        ' The lamp flag is True only when auto mode is on and the pet timer is enabled;
        ' tmrPet_Tick reads the menu check itself, not this flag.
        If mnuAutoMode.Checked = True And mnuPetoff.Checked = True Then
            flgAutoTimer = False
            Refresh()
        End If
        If mnuAutoMode.Checked = True And mnuPetoff.Checked = False Then
            flgAutoTimer = True
        End If
        If mnuAutoMode.Checked = False Then
            flgAutoTimer = False
            Refresh()
        End If

        bmenu.BmenuPetAutoCheck()

        DrawLoopImage()
    End Sub

    Private Sub mnuPetoff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPetoff.Click 'タイマーのPetoff
        ' Turning the pet timer off stops a running countdown. It is not restarted when the timer
        ' is turned back on, and the next press starts it.
        If swcPet.IsRunning = True Then
            tmrPet.Stop()
            swcPet.Stop()
            flgTimer = False
            If flgPetTimerDisp = True Then
                Refresh()
            End If
            flgPetTimerDisp = False
            flgAutoTimer = False
        End If
        mnuPetoff.Checked = Not mnuPetoff.Checked

        If mnuPetoff.Checked = True Then
            flgAutoTimer = False
            Refresh()
        End If
        If mnuPetoff.Checked = False And mnuAutoMode.Checked = True Then
            flgAutoTimer = True
        End If
        If mnuPetoff.Checked = False And mnuAutoMode.Checked = False Then
            flgAutoTimer = False
            Refresh()
        End If
        DrawLoopImage()
    End Sub

    Public Sub mnuTimerNini_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTimerNini.Click
        '入力中

        Select Case intInputTimerStatus
            Case 0

            Case 1
                MsgBox("任意タイマー入力中です")
                Exit Sub
            Case 2
                MsgBox("アラーム入力中です")
                Exit Sub
            Case Else
                Exit Sub
        End Select

        ' Unchecking the eight-minute item keeps PetTimer from replacing an entered interval with
        ' 480.
        If mnuTmrPet8.Checked = True Then  '標準システムクリア!
            mnuTmrPet8.Checked = False
        End If

        ' Marks custom timer entry as open before the input window appears.
        intInputTimerStatus = 1
        InputTime.Show()

    End Sub

    Private Sub mnuMini_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMini.Click
        ' Hides the window, and bmenu with it; clicking the tray icon brings both back.
        Me.Visible = False
        If mnuBmenu.Checked = True Then
            bmenu.Visible = False
        End If
    End Sub

    Private Sub NotifyIcon1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        Me.Visible = True
        If mnuBmenu.Checked = True Then
            bmenu.Visible = True
        End If

        ' Hidden windows lose their directly drawn image, so it is painted again after showing.
        DrawLoopImage()
        ' Setting TopMost True and then restoring it brings the window to the front without
        ' changing the saved top-most choice.
        Dim blnTopMost As Boolean = TopMost
        TopMost = True
        TopMost = blnTopMost
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        About.Show()
    End Sub

    Private Sub mnuOverTop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOverTop.Click
        ' bmenu follows the same top-most state.
        TopMost = Not TopMost
        mnuOverTop.Checked = TopMost
        If TopMost = True Then
            bmenu.TopMost = True
        Else
            bmenu.TopMost = False
        End If
    End Sub

    Public Sub mnuHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        LabelPropertyList(mainDispMess, 13)
        ' Shows the message first, then opens help.chm relative to the working directory.
        System.Windows.Forms.Help.ShowHelp(Me, "help.chm")
    End Sub

    Private Sub mnuDateshow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDateshow.Click
        mnuDateshow.Checked = Not mnuDateshow.Checked
        DateShowMove()
    End Sub

    Public Sub mnuSealCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSealCalc.Click
        LabelPropertyList(mainDispMess, 2)
        SealCalc.Show()
    End Sub

    Public Sub mnuImadoko_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuImadoko.Click
        LabelPropertyList(mainDispMess, 3)
        Imadoko.Show()
    End Sub

    '----------------------------ストップウォッチ--------------------------
    Private Sub OnstpwchStart()
        ' The first press starts timing. Later presses while it runs toggle the split: the display
        ' freezes with the stop sound and resumes with the start sound, while timing goes on
        ' throughout.
        tmrStopwatch.Enabled = True
        If swcStopwatch.IsRunning = False Then
            swcStopwatch.Start()
            PlaySound(strSoundSWStart)
        Else
            If flgTimerSplit Then
                flgTimerSplit = False
                PlaySound(strSoundSWStart)
            Else
                flgTimerSplit = True
                PlaySound(strSoundSWStop)
            End If
        End If

        LabelPropertyList(mainDispMess, 1)

    End Sub

    Private Sub tmrStopwatch_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrStopwatch.Tick
        ' Updates only while running and not split; a stopped or split stopwatch keeps its last
        ' text.
        If swcStopwatch.IsRunning And flgTimerSplit = False Then
            Dim HH As Integer
            ' Example: 3,725,678 ms gives 372,567 hundredths. That is SS=3725 s, MM=62, HH=1, and
            ' after the remainders it reads "01:02:05:67". The interval is 10 ms, so hundredths
            ' can visibly skip.
            Dim Hundredths As Integer = CInt(swcStopwatch.ElapsedMilliseconds \ 10) '経過時間を1/100秒単位に変換
            Dim MM As Integer
            Dim SS As Integer = Hundredths \ 100  '秒
            MM = SS \ 60  '分
            HH = MM \ 60 '時間

            Hundredths = Hundredths - SS * 100 '1/100秒の端数
            SS = SS - MM * 60 '秒の端数
            MM = MM - HH * 60 '分の端数
            timeDispSTW.Text = Format(HH, "00") & ":" & Format(MM, "00") & ":" & Format(SS, "00") & ":" & Format(Hundredths, "00")
        End If
    End Sub

    Private Sub OnstpwchStop()
        ' Stopping keeps the elapsed time, so a later start continues from it; the split is
        ' cleared so the display resumes.
        swcStopwatch.Stop()

        LabelPropertyList(mainDispMess, -1)

        DrawLoopImage()
        PlaySound(strSoundSWStop)
        flgTimerSplit = False
    End Sub


    Private Sub OnstpwchReset()
        ' Reset zeroes the elapsed time and empties the display.
        swcStopwatch.Stop()
        swcStopwatch.Reset()

        LabelPropertyList(mainDispMess, -1)

        timeDispSTW.Text = ""

        DrawLoopImage()
        PlaySound(strSoundSWReset)
        flgTimerSplit = False
    End Sub

    Private Sub mnuStpwOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStpwOff.Click
        ' Switching the stopwatch off stops a running one and clears its display, but does not
        ' reset its elapsed time.
        If swcStopwatch.IsRunning Then
            swcStopwatch.Stop()
            LabelPropertyList(mainDispMess, -1)


            timeDispSTW.Text = ""
        End If
        mnuStpwOff.Checked = Not mnuStpwOff.Checked
        Refresh()
        DrawLoopImage()
    End Sub

    '--ランチャーボタン
    Private Sub Form1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        ' Uses the same three launcher rectangles as Form1_Click, with the top one as slot 3.
        Dim mousePoint As Point

        Dim intX, intY As Integer

        mousePoint = PointToClient(MousePosition)

        intX = mousePoint.X
        intY = mousePoint.Y


        ' Drops are accepted here even when the launchers are hidden.
        If intX >= 282 And intY >= 186 And intX <= 339 And intY <= 232 Then
            DragToDrop(sender, e, 3)   'ボタン１
        End If
        If intX >= 282 And intY >= 232 And intX <= 315 And intY <= 270 Then
            DragToDrop(sender, e, 2)   'ボタン２
        End If
        If intX >= 282 And intY >= 270 And intX <= 320 And intY <= 310 Then
            DragToDrop(sender, e, 1)   'ボタン３
        End If

    End Sub

    Private Sub Form1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        DragToEnter(sender, e)
    End Sub


    '--ランチャー関連

    '引っ張ってきたアイテムがくっついてリリースされる前段階で呼ばれる関数
    Private Sub DragToEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        ' Only file drops get a copy effect; other data shows no-drop and does not reach
        ' Form1_DragDrop.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub


    Private Sub DragToDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs, ByVal ButtonId As Integer)
        Dim strFiles() As String
        strFiles = e.Data.GetData(DataFormats.FileDrop, False)
        Dim s As String

        ' Each dropped file is stored in turn into the same slot, so with several files the last
        ' one is kept.
        For Each s In strFiles
            setLauncher(ButtonId, s)
        Next
    End Sub

    Private Sub setLauncher(ByVal intLauncherId As Integer, ByVal strFileName As String)
        ' The path is stored as given; it is checked only when the slot is launched.
        strLauncher(intLauncherId) = strFileName


    End Sub

    Private Sub mnuLaunch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLaunch.Click
        mnuLaunch.Checked = Not mnuLaunch.Checked
        Refresh()
        DrawLoopImage()
    End Sub

    Private Sub StartLauncher(ByVal intLauncherID As Integer)
        If mnuLaunch.Checked = False Then
            Exit Sub
        End If
        ' A slot whose file no longer exists, or that was never set, does nothing.
        If System.IO.File.Exists(strLauncher(intLauncherID)) Then
            OpenLauncherFile(strLauncher(intLauncherID))
        End If

    End Sub

    ''' <summary>
    ''' Starts a program. Mono refuses to start any other file ("Access denied"), so that one is
    ''' handed to the desktop's opener, as the shell does on Windows.
    ''' </summary>
    Private Sub OpenLauncherFile(ByVal strFile As String)
        Try
            System.Diagnostics.Process.Start(strFile)
        Catch ex As System.ComponentModel.Win32Exception
            ' The path is wrapped in quotes so that spaces stay part of a single argument.
            System.Diagnostics.Process.Start("xdg-open", """" & strFile & """")
        End Try
    End Sub

    Private Sub DateDisp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateDisp.Click
        MsgBox("スケジュール機能実装予定")
    End Sub

    Private Sub mnuMainOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMainOff.Click
        mnuMainOff.Checked = Not mnuMainOff.Checked
        ' Hiding the main display also removes the balloon shadow in DrawLoopImage, hence the
        ' repaint.
        If mnuMainOff.Checked = True Then
            MainDispwrite(False)
        Else
            MainDispwrite(True)
        End If

        Refresh()
        DrawLoopImage()

    End Sub

    Private Sub tmrFishing_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrFishing.Tick
        ' One-shot alarm: stops itself, resets the stopwatch and the count, then rings and shows
        ' the fishing-done message.
        tmrFishing.Stop()
        swcFishing.Stop()
        swcFishing.Reset()
        intFishing = 0
        PlaySound(strSoundFishingAlarm)
        LabelPropertyList(mainDispMess, 6)
    End Sub

    Public Sub mnuFish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFish.Click
        LabelPropertyList(mainDispMess, 5)
        Fishing.Show()
    End Sub

    Private Sub tmrPetBag_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrPetBag.Tick
        ' One-shot like the fishing timer. When flgPetBag is set, it also powers off the machine
        ' through PCShutdown once the alarm has rung.
        tmrPetBag.Stop()
        swcPetBag.Stop()
        swcPetBag.Reset()
        intPetBag = 0
        PlaySound(strSoundPetBagAlarm)
        LabelPropertyList(mainDispMess, 11)
        If flgPetBag Then
            PCShutdown()
        End If
    End Sub

    Public Sub mnuPetBentoCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPetBentoCalc.Click
        LabelPropertyList(mainDispMess, 10)
        PetBag.Show()
    End Sub

    Public Sub mnuPenaCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPenaCalc.Click
        LabelPropertyList(mainDispMess, 9)
        PenaCalc.Show()
    End Sub

    Private Sub mnuObake_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuObake.Click
        LabelPropertyList(mainDispMess, 4)
        Obake.Show()
    End Sub

    Private Sub mnuTimerAlarm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTimerAlarm.Click

        ' Same guard as the custom timer: only the idle state 0 opens the input window.
        Select Case intInputTimerStatus
            Case 0

            Case 1
                MsgBox("任意タイマー入力中です")
                Exit Sub
            Case 2
                MsgBox("アラーム入力中です")
                Exit Sub
            Case Else
                Exit Sub
        End Select

        intInputTimerStatus = 2
        LabelPropertyList(mainDispMess, 8)
        InputTime.Show()

    End Sub

    Private Sub mnuTimerAlarmSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTimerAlarmSet.Click
        mnuTimerAlarmSet.Checked = Not mnuTimerAlarmSet.Checked

        ' Keeps the rule that an everyday alarm is always also set: unsetting clears everyday.
        If mnuTimerAlarmSet.Checked = False And mnuTimerAlarmEveryday.Checked = True Then
            mnuTimerAlarmEveryday.Checked = False
        End If

        ' Repaints so the alarm mark appears or disappears.
        Refresh()
        DrawLoopImage()

    End Sub

    Private Sub mnuTimerAlarmEveryday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTimerAlarmEveryday.Click
        mnuTimerAlarmEveryday.Checked = Not mnuTimerAlarmEveryday.Checked

        ' Ticking everyday also sets the alarm.
        If mnuTimerAlarmEveryday.Checked = True And mnuTimerAlarmSet.Checked = False Then
            mnuTimerAlarmSet.Checked = True
        End If
    End Sub

    Private Sub ChangeSkin(ByVal SkinID As Integer)

        ' Disabled items have no loaded bitmap, so the call returns before aryBodyBitmap is read.
        If arymnuSkin(SkinID).Enabled = False Then
            Exit Sub
        End If

        intSkinID = SkinID
        ' BodyBitmap gets its own copy, so the loaded skin in aryBodyBitmap stays separate. The
        ' previous copy is released; the built-in skin_default stays in hasImageResource.
        Dim bmpOld As Bitmap = BodyBitmap
        BodyBitmap = New Bitmap(aryBodyBitmap(intSkinID))
        If bmpOld IsNot hasImageResource("skin_default").Obj Then bmpOld.Dispose()


        Dim i As Integer

        ' Exactly one skin item is left checked; nothing checks for the built-in skin.
        For i = 1 To 10
            arymnuSkin(i).Checked = False
        Next
        arymnuSkin(intSkinID).Checked = True

        Refresh()
        DrawLoopImage()

    End Sub

    Private Sub mnuSkin01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSkin01.Click
        ChangeSkin(1)
    End Sub

    Private Sub mnuSkin02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSkin02.Click
        ChangeSkin(2)

    End Sub

    Private Sub mnuSkin03_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSkin03.Click
        ChangeSkin(3)

    End Sub

    Private Sub mnuSkin04_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSkin04.Click
        ChangeSkin(4)

    End Sub

    Private Sub mnuSkin05_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSkin05.Click
        ChangeSkin(5)
    End Sub

    Private Sub mnuSkin06_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSkin06.Click
        ChangeSkin(6)
    End Sub

    Private Sub mnuSkin07_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSkin07.Click
        ChangeSkin(7)
    End Sub

    Private Sub mnuSkin08_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSkin08.Click
        ChangeSkin(8)
    End Sub

    Private Sub mnuSkin09_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSkin09.Click
        ChangeSkin(9)
    End Sub

    Private Sub mnuSkin10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSkin10.Click
        ChangeSkin(10)
    End Sub


    ''' <summary>
    ''' Plays the named sound. A user file, when it exists, is played through MCI under the key as
    ''' alias; otherwise the embedded WAV bytes are played. PlayMode applies only to the embedded
    ''' path.
    ''' </summary>
    Public Sub PlaySound(ByVal strFile As String, ByVal PlayMode As AudioPlayMode)

        Dim flgSoundUChange = False
        ' The original key is kept because strFile may be replaced by a path, while the MCI alias
        ' and the lookup still need the key.
        Dim strKey As String = strFile

        ' Each case swaps in its override path only when File.Exists finds the file; an unknown
        ' key falls through to the resource table unchanged.
        Select Case strFile
            Case "SoundSWStart"
                If File.Exists(strSoundUSWStart) Then
                    flgSoundUChange = True
                    strFile = strSoundUSWStart
                End If
            Case "SoundSWStop"
                If File.Exists(strSoundUSWStop) Then
                    flgSoundUChange = True
                    strFile = strSoundUSWStop
                End If
            Case "SoundSWReset"
                If File.Exists(strSoundUSWReset) Then
                    flgSoundUChange = True
                    strFile = strSoundUSWReset
                End If
            Case "SoundPet"
                If File.Exists(strSoundUPet) Then
                    flgSoundUChange = True
                    strFile = strSoundUPet
                End If
            Case "SoundInput"
                If File.Exists(strSoundUInput) Then
                    flgSoundUChange = True
                    strFile = strSoundUInput
                End If
            Case "SoundInputSubmit"
                If File.Exists(strSoundUInputSubmit) Then
                    flgSoundUChange = True
                    strFile = strSoundUInputSubmit
                End If
            Case "SoundWindowClose"
                If File.Exists(strSoundUWindowClose) Then
                    flgSoundUChange = True
                    strFile = strSoundUWindowClose
                End If
            Case "SoundAlarm"
                If File.Exists(strSoundUAlarm) Then
                    flgSoundUChange = True
                    strFile = strSoundUAlarm
                End If
            Case "SoundFishingStart"
                If File.Exists(strSoundUFishingStart) Then
                    flgSoundUChange = True
                    strFile = strSoundUFishingStart
                End If
            Case "SoundFishingAlarm"
                If File.Exists(strSoundUFishingAlarm) Then
                    flgSoundUChange = True
                    strFile = strSoundUFishingAlarm
                End If
            Case "SoundFishingHook"
                If File.Exists(strSoundUFishingHook) Then
                    flgSoundUChange = True
                    strFile = strSoundUFishingHook
                End If
            Case "SoundPetBagStart"
                If File.Exists(strSoundUPetBagStart) Then
                    flgSoundUChange = True
                    strFile = strSoundUPetBagStart
                End If
            Case "SoundPetBagAlarm"
                If File.Exists(strSoundUPetBagAlarm) Then
                    flgSoundUChange = True
                    strFile = strSoundUPetBagAlarm
                End If
            Case "SoundTimeSignal"
                If File.Exists(strSoundUTimeSignal) Then
                    flgSoundUChange = True
                    strFile = strSoundUTimeSignal
                End If
        End Select

        Try
            If flgSoundUChange Then


                Dim strCmd As String
                ' Stopping and closing the alias first frees it, so the Open below can reuse the
                ' same alias and a repeated sound starts over.
                strCmd = "Stop " & strKey & " "
                Dim strReturn As String = ""
                mciSendString(strCmd, strReturn, 0, 0)

                strCmd = "Close " & strKey & " "
                strReturn = ""
                mciSendString(strCmd, strReturn, 0, 0)

                ' The path is quoted and its backslashes are doubled before it goes into the
                ' command string.
                strCmd = "Open """ & strFile.Replace("\", "\\") & """ Alias " & strKey & " "
                strReturn = ""
                mciSendString(strCmd, strReturn, 0, 0)

                strCmd = "Play " & strKey & " "
                strReturn = ""
                mciSendString(strCmd, strReturn, 0, 0)

                Exit Sub
            End If


            ' A missing key makes the Hashtable return Nothing, so reading Obj throws and the
            ' Catch logs it.
            Dim bin As Byte() = hasSoundResource(strFile).Obj
            My.Computer.Audio.Play(New IO.MemoryStream(bin), PlayMode)
        Catch ex As Exception
            Dim objLog As New PutLog
            objLog.putlog(ex.ToString)
        End Try

    End Sub

    Public Sub PlaySound(ByVal strFile As String)
        ' Background play returns at once, so callers are not held up while the sound plays.
        PlaySound(strFile, AudioPlayMode.Background)
    End Sub

    Private Sub mnuSoundChange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSoundChange.Click
        SoundChange.Show()
    End Sub

    Private Sub mnuNtpServer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNtpServer.Click
        ChangeNTPServer.Show()
    End Sub

    Public Sub PCShutdown()
        Dim emsg As String
        ' A 300-character buffer for ExitWin to write an error message into.
        emsg = Space(300)
        Try
            ' After either outcome, End stops the process at once, so the Disposed handler's save
            ' does not run.
            If ExitWin(EWX_POWEROFF, emsg) = 0 Then '0が返るとエラー
                ' Keeps the text before the last null character. Example: "abc" followed by a null
                ' and spaces gives InStrRev=4, and LeftString(…, 3) returns "abc".
                emsg = LeftString(emsg, InStrRev(emsg, vbNullChar) - 1)
                MsgBox("ExitWin エラー" & vbLf & vbLf & emsg)
            End If
        Catch ex As Exception
        End Try
        End
    End Sub

    Public Shared Function LeftString(ByVal stTarget As String, ByVal iLength As Integer) As String
        'パラメータのバイト数がMAX超えてないか調べる
        If iLength >= stTarget.Length Then
            Return stTarget
        Else
            '対象文字列が最大文字数超えてる場合
            Return stTarget.Substring(0, iLength)
        End If
    End Function

    Private Sub mnuSkinCheck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSkinCheck.Click
        ' Opens a fixed web address through xdg-open, the same desktop opener that
        ' OpenLauncherFile falls back to.
        System.Diagnostics.Process.Start("xdg-open", "http://skins.example/sealclock/skinup/")

    End Sub

    Public Sub mnuPetDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPetDB.Click
        LabelPropertyList(mainDispMess, 12)
        PetInfo.Show()
    End Sub

    Public Sub mnuBmenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBmenu.Click

        mnuBmenu.Checked = Not mnuBmenu.Checked

        ' Closing bmenu, rather than hiding it, means the next Show builds it again.
        If mnuBmenu.Checked = True Then
            bmenu.Show()
        Else
            bmenu.Close()

        End If
    End Sub

    Public Sub mnuItemDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuItemDB.Click
        LabelPropertyList(mainDispMess, 14)
        ItemInfo.Show()
    End Sub

    Private Sub mnuTimeSignal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTimeSignal.Click
        ' Only the menu check changes; tmrClock_Tick reads it on the next tick.
        mnuTimeSignal.Checked = Not mnuTimeSignal.Checked
    End Sub

    Private Sub mnuGetNTP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGetNTP.Click

        ' Fetches the time from strNtpUrl and sets the system date and then the time from the same
        ' value.
        Dim getNTPTime = New GetNTP
        Dim dt As Date
        Try

            dt = getNTPTime.DoSocketNTPTime(strNtpUrl)
            ' Assigning Today and TimeOfDay changes the system clock, which needs the right to do
            ' so; any failure, network or permission, ends in the single message below.
            Today = dt
            TimeOfDay = dt

            LabelPropertyList(mainDispMess, 15)
        Catch ex As Exception
            MsgBox("ごめん、修正できなかったー＞＜" & vbCrLf & "日時を変更する権限が無いか、" & vbCrLf & "ネット接続されてないか、NTPServerがサービスを休止してるかも～。。")
        End Try

    End Sub
#End Region
End Class
