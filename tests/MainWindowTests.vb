Imports System.IO
Imports SealClock.My

''' <summary>
''' Shares the UI collection with DatabaseTests, so xUnit runs none of these tests alongside each
''' other or alongside the database tests.
''' </summary>
<Collection("UI")>
Public Class MainWindowTests

    <Fact>
    Public Sub J01_StartLoadsResourcesAndKeepsSettings()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  ' These counts must match the images and sounds the main window loads at start.
                  Assert.Equal(194, f.hasImageResource.Count)
                  Assert.Equal(14, f.hasSoundResource.Count)
                  ' timeDisp shows the time as two-digit hours, minutes and seconds.
                  Assert.Matches("^\d\d:\d\d:\d\d$", f.timeDisp.Text)
                  f.mnuDateshow.PerformClick()
                  f.Location = New Drawing.Point(150, 120)
                  ' Closing writes Setting.xml, and the next start reads it back: the date display
                  ' is on and the window returns to 150, 120.
                  f.Close()
                  Assert.Contains("<DateShow>true</DateShow>", File.ReadAllText("Setting.xml"))
                  Dim f2 = StartMain()
                  ' Each start makes a new main window rather than reusing the closed one.
                  Assert.NotSame(f, f2)
                  Assert.True(f2.mnuDateshow.Checked)
                  Assert.NotEqual("", f2.DateDisp.Text)
                  ' The window opens where it was left.
                  Assert.Equal(New Drawing.Point(150, 120), f2.Location)
              End Sub)
    End Sub

    <Fact>
    Public Sub J02_StopwatchStartSplitStopReset()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  ' Ctrl+Q starts the stopwatch, Ctrl+W stops it and Ctrl+E clears it. Within 150
                  ' ms only the fourth two-digit field has moved off zero.
                  Key(f, Keys.Control Or Keys.Q)
                  Assert.Equal("時間を計ってるよ～", f.mainDispMess.Text)
                  Pump(150)
                  Assert.Matches("^00:00:00:\d\d$", f.timeDispSTW.Text)
                  Assert.NotEqual("00:00:00:00", f.timeDispSTW.Text)
                  ' The second Ctrl+Q freezes the display at a split while timing goes on
                  ' underneath, so after the third press the display shows a later time.
                  Key(f, Keys.Control Or Keys.Q)
                  Pump(30)
                  Dim strSplit As String = f.timeDispSTW.Text
                  Pump(150)
                  Assert.Equal(strSplit, f.timeDispSTW.Text)
                  Key(f, Keys.Control Or Keys.Q)
                  Pump(30)
                  ' Comparing the strings works because both have the same fixed-width,
                  ' zero-padded fields, so text order equals time order.
                  Assert.True(f.timeDispSTW.Text > strSplit)
                  Key(f, Keys.Control Or Keys.W)
                  ' After Ctrl+W the display no longer changes.
                  Dim strStop As String = f.timeDispSTW.Text
                  Pump(100)
                  Assert.Equal(strStop, f.timeDispSTW.Text)
                  Key(f, Keys.Control Or Keys.E)
                  ' Ctrl+E leaves the display empty rather than showing zeros.
                  Assert.Equal("", f.timeDispSTW.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub J03_PetTimerRunsOutAndRestartsInAutoMode()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  ' tmrown counts seconds: 5 gives a 5000 ms interval once the click at 300, 130
                  ' starts the pet timer.
                  f.tmrown = 5
                  ClickAt(f, 300, 130)
                  Assert.True(f.tmrPet.Enabled)
                  Assert.Equal(5000, f.tmrPet.Interval)
                  ' The interval is cut to 100 ms so the timer runs out within the 200 ms of
                  ' pumping. When it runs out, the message appears and the interval becomes 3000.
                  f.tmrPet.Interval = 100
                  Pump(200)
                  Assert.Equal("はやく" & vbCrLf & "ごはんあげて～＞＜", f.mainDispMess.Text)
                  Assert.Equal(3000, f.tmrPet.Interval)
                  ' Stop, then auto mode keeps the interval and restarts.
                  Key(f, Keys.Control Or Keys.Z)
                  ' Ctrl+Z toggles the pet timer; this press stops it.
                  Assert.False(f.tmrPet.Enabled)
                  f.mnuAutoMode.PerformClick()
                  Assert.True(f.flgAutoTimer)
                  Key(f, Keys.Control Or Keys.Z)
                  f.tmrPet.Interval = 100
                  Pump(250)
                  ' In auto mode the timer keeps running after it runs out, and the interval it
                  ' had is left unchanged.
                  Assert.Equal(100, f.tmrPet.Interval)
                  Assert.True(f.tmrPet.Enabled)
                  Key(f, Keys.Control Or Keys.Z)
                  f.mnuTmrPet8.PerformClick()
                  Assert.Equal(480, f.tmrown)
              End Sub)
    End Sub

    <Fact>
    Public Sub J03_PetTimerRefusesUnderFiveSeconds()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  ' Five seconds is the least the pet timer accepts: 4 brings up the message
                  ' captured by AnswerMsgBox, and the timer stays off.
                  f.tmrown = 4
                  Dim msgs = AnswerMsgBox(Sub() Key(f, Keys.Control Or Keys.Z))
                  Assert.Contains("タイマー間隔が不正（５秒未満）です。" & vbCrLf & "設定し直してください。", msgs)
                  Assert.False(f.tmrPet.Enabled)
              End Sub)
    End Sub

    <Fact>
    Public Sub J04_CustomTimerFromInputTime()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  f.mnuTimerNini.PerformClick()
                  ' A status of 1 marks InputTime as entering the custom timer. The alarm uses 2,
                  ' and the status goes back to 0 once a value is accepted.
                  Assert.Equal(1, f.intInputTimerStatus)
                  Dim it = MyProject.Forms.InputTime
                  ' The four digits read as minutes and seconds: 0130 is 1 × 60 + 30 = 90 seconds.
                  For Each k In {Keys.D0, Keys.D1, Keys.D3, Keys.D0, Keys.Enter}
                      Key(it, k)
                  Next
                  Pump(30)
                  Assert.Equal(90, f.tmrown)
                  Assert.Equal(0, f.intInputTimerStatus)
                  ' Delete clears every digit.
                  f.mnuTimerNini.PerformClick()
                  it = MyProject.Forms.InputTime
                  Key(it, Keys.Delete)
                  Key(it, Keys.Enter)
                  Assert.Equal(0, f.tmrown)
              End Sub)
    End Sub

    <Fact>
    Public Sub J05_AlarmSetFiresOnceOrEveryDay()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  f.mnuTimerAlarm.PerformClick()
                  Dim it = MyProject.Forms.InputTime
                  ' For the alarm, the same four digits are hours and minutes with seconds at
                  ' zero: 0745 gives 07:45:00 and arms the alarm.
                  For Each k In {Keys.D0, Keys.D7, Keys.D4, Keys.D5, Keys.Enter}
                      Key(it, k)
                  Next
                  Assert.Equal("07:45:00", f.strAlarm)
                  Assert.True(f.mnuTimerAlarmSet.Checked)
                  Assert.Equal(0, f.intInputTimerStatus)

                  ' One-time alarm at the clock's current second: fires and disarms.
                  f.strAlarm = Format(Date.Now, "HH:mm:ss")
                  ' Pumping for just over a second gives the clock's update time to reach the
                  ' alarm second.
                  Pump(1100)
                  Assert.Equal("時間だよ～♪", f.mainDispMess.Text)
                  Assert.False(f.mnuTimerAlarmSet.Checked)

                  ' Everyday alarm stays armed.
                  f.mnuTimerAlarmEveryday.PerformClick()
                  Assert.True(f.mnuTimerAlarmSet.Checked)
                  ' The alert flag and the message are reset, so the next message can only come
                  ' from the everyday alarm firing again.
                  f.flgAlarmAlert = False
                  f.LabelPropertyList(f.mainDispMess, -1)
                  f.strAlarm = Format(Date.Now, "HH:mm:ss")
                  Pump(1100)
                  Assert.Equal("時間だよ～♪", f.mainDispMess.Text)
                  Assert.True(f.mnuTimerAlarmSet.Checked)
              End Sub)
    End Sub

    <Fact>
    Public Sub J05_AlarmRefusesHourOf24OrMore()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  f.mnuTimerAlarm.PerformClick()
                  Dim it = MyProject.Forms.InputTime
                  ' Hour 24 with minutes 00 is refused; only hours below 24 are taken.
                  For Each k In {Keys.D2, Keys.D4, Keys.D0, Keys.D0}
                      Key(it, k)
                  Next
                  Dim msgs = AnswerMsgBox(Sub() Key(it, Keys.Enter))
                  Assert.Contains("２４より大きい時間は入力できません", msgs)
                  ' The refused value is not stored, and the status stays at 2 instead of
                  ' returning to 0.
                  Assert.Equal("00:00:00", f.strAlarm)
                  Assert.Equal(2, f.intInputTimerStatus)
              End Sub)
    End Sub

    <Fact>
    Public Sub J05_AlarmJustAfterMidnightFires()
        RunUI(Sub()
                  ' The clock is set one minute before the coming midnight, so the alarm at
                  ' 00:00:02 falls on the next day.
                  SetClock(Date.Today.AddDays(1).AddMinutes(-1))
                  Dim dtMidnight As Date = Date.Today.AddDays(1)
                  NewWorkDir()
                  Dim f = StartMain()
                  f.strAlarm = "00:00:02"
                  f.mnuTimerAlarmSet.PerformClick()
                  ' Pumping runs until four seconds past midnight, so the alarm must fire after
                  ' the date has changed.
                  PumpUntil(dtMidnight.AddSeconds(4))
                  Assert.Equal("時間だよ～♪", f.mainDispMess.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub J06_TimeSignalShowsTheHourAndClears()
        RunUI(Sub()
                  ' The clock is set to 13:59. At 14:00 the signal gives the hour on a 12-hour
                  ' face, 14 − 12 = 2, shown as 2時.
                  SetClock(Date.Today.AddHours(13).AddMinutes(59))
                  Dim dtHour As Date = Date.Today.AddHours(14)
                  NewWorkDir()
                  Dim f = StartMain()
                  f.mnuTimeSignal.PerformClick()
                  PumpUntil(dtHour.AddSeconds(2))
                  Assert.Equal("2時です～" & vbCrLf & "ちょっとウトウト…", f.mainDispMess.Text)
                  ' By 36 seconds past the hour the message is cleared and flgTimeSignal is off
                  ' again.
                  PumpUntil(dtHour.AddSeconds(36))
                  Assert.Equal("", f.mainDispMess.Text)
                  Assert.False(f.flgTimeSignal)
              End Sub)
    End Sub

    <Fact>
    Public Sub J07_LauncherKeepsADroppedFileAndStartsIt()
        RunUI(Sub()
                  NewWorkDir()
                  ' The recorder's output file is how the test sees that the launched program ran;
                  ' WaitForFile later returns what was written there.
                  Dim strOut As String = Path.Combine(Environment.CurrentDirectory, "started.txt")
                  Dim strFile As String = RecorderScript(strOut)
                  Dim f = StartMain()
                  f.mnuLaunch.PerformClick()
                  ' The drop event carries zero coordinates, so the cursor position set just
                  ' before is what places the drop on the launcher.
                  Cursor.Position = f.PointToScreen(New Drawing.Point(300, 290))
                  Dim data As New DataObject(DataFormats.FileDrop, New String() {strFile})
                  CallOn(f, "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                  ParkMouse()
                  f.Close()
                  ' The dropped path is kept as Launcher1 in Setting.xml, and after a restart
                  ' Ctrl+1 runs it.
                  Assert.Contains("<Launcher1>" & strFile & "</Launcher1>", File.ReadAllText("Setting.xml"))
                  f = StartMain()
                  Key(f, Keys.Control Or Keys.D1)
                  WaitForFile(strOut)

                  ' A document dropped on the right part of the drawn top button goes to the
                  ' desktop's opener (a recorder named xdg-open on PATH), and the program runs on.
                  Dim strDoc As String = Path.Combine(Environment.CurrentDirectory, "notes.txt")
                  File.WriteAllText(strDoc, "")
                  Dim strOpened As String = Path.Combine(Environment.CurrentDirectory, "opened.txt")
                  Dim strPath As String = Environment.GetEnvironmentVariable("PATH")
                  Dim strOpener As String = RecorderScript(strOpened)
                  File.Move(strOpener, Path.Combine(Environment.CurrentDirectory, "xdg-open"))
                  ' The working folder goes first on PATH, joined with the Unix colon separator,
                  ' so the recorder named xdg-open is found before any installed one. The Finally
                  ' restores PATH for the tests that follow.
                  Environment.SetEnvironmentVariable("PATH", Environment.CurrentDirectory & ":" & strPath)
                  Try
                      ' The drop at 335, 200 fills the launcher slot that Ctrl+3 runs.
                      Cursor.Position = f.PointToScreen(New Drawing.Point(335, 200))
                      data = New DataObject(DataFormats.FileDrop, New String() {strDoc})
                      CallOn(f, "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                      ParkMouse()
                      Key(f, Keys.Control Or Keys.D3)
                      ' The opener receives the document's path; the recorder's output, trimmed,
                      ' is exactly that path.
                      Assert.Equal(strDoc, WaitForFile(strOpened).Trim())
                  Finally
                      Environment.SetEnvironmentVariable("PATH", strPath)
                  End Try
                  ' Starting the opener leaves the main window open.
                  Assert.False(f.IsDisposed)
              End Sub)
    End Sub

    <Fact>
    Public Sub J08_DisplayOptionsHideAndTheTrayIconRestores()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  ' mnuMainOff toggles: the first click hides the clock and the second shows it
                  ' again.
                  f.mnuMainOff.PerformClick()
                  Assert.False(f.timeDisp.Visible)
                  f.mnuMainOff.PerformClick()
                  Assert.True(f.timeDisp.Visible)
                  f.mnuOverTop.PerformClick()
                  Assert.True(f.TopMost)
                  ' With the stopwatch off its start button no longer reacts.
                  f.mnuStpwOff.PerformClick()
                  ' The click at 40, 285 lands on the stopwatch start button, and with the
                  ' stopwatch hidden it leaves the message empty.
                  ClickAt(f, 40, 285)
                  Assert.Equal("", f.mainDispMess.Text)
                  f.mnuPetoff.PerformClick()
                  ' With the pet display off, Ctrl+Z does not start the pet timer, even with a
                  ' valid 60 seconds.
                  f.tmrown = 60
                  Key(f, Keys.Control Or Keys.Z)
                  Assert.False(f.tmrPet.Enabled)

                  f.mnuBmenu.PerformClick()
                  ' Minimizing hides both the main window and the button palette. The tray icon's
                  ' private click handler, invoked by reflection, shows both again.
                  f.mnuMini.PerformClick()
                  Assert.False(f.Visible)
                  Assert.False(MyProject.Forms.bmenu.Visible)
                  f.GetType().GetMethod("NotifyIcon1_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.NotifyIcon1, EventArgs.Empty})
                  Assert.True(f.Visible)
                  Assert.True(MyProject.Forms.bmenu.Visible)

                  ' Dragged far right and up: pulled back to the edge offsets MouseUp allows.
                  Dim intScreenW As Integer = Screen.PrimaryScreen.Bounds.Width
                  f.mnuPetoff.PerformClick()
                  ' The drag moves the window a full screen width right and 2000 pixels up, past
                  ' both edges. MouseUp then pulls Left back to the screen width minus the window
                  ' width plus 30 (for example 1024 − 200 + 30 = 854) and Top to −70.
                  CallOn(f, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                  CallOn(f, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 1, 10 + intScreenW, 10 - 2000, 0))
                  CallOn(f, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                  Assert.Equal(intScreenW - f.Width + 30, f.Left)
                  Assert.Equal(-70, f.Top)
              End Sub)
    End Sub

    <Fact>
    Public Sub J09_SkinsFollowTheFilesAndAreKept()
        RunUI(Sub()
                  NewWorkDir()
                  ' Ctrl+Up from the built-in skin with no skin files changes nothing.
                  Dim f = StartMain()
                  Key(f, Keys.Control Or Keys.Up)
                  f.Close()
                  ' The built-in skin is saved as intSkinID 0.
                  Assert.Contains("<intSkinID>0</intSkinID>", File.ReadAllText("Setting.xml"))
                  Directory.CreateDirectory("Skin")
                  Using bmp As New Drawing.Bitmap(150, 200)
                      ' The images are blank; only their names, skin02 and skin05, decide which
                      ' skin menu items are enabled.
                      bmp.Save("Skin/skin02.png", Drawing.Imaging.ImageFormat.Png)
                      bmp.Save("Skin/skin05.png", Drawing.Imaging.ImageFormat.Png)
                  End Using
                  f = StartMain()
                  Assert.True(f.mnuSkin02.Enabled)
                  Assert.False(f.mnuSkin01.Enabled)
                  Assert.False(f.mnuSkin03.Enabled)
                  ' Ctrl+Up from the built-in skin walks down from 10.
                  Key(f, Keys.Control Or Keys.Up)
                  Assert.True(f.mnuSkin05.Checked)
                  ' Ctrl+Down moves to the next lower skin that has a file, going from 5 to 2 and
                  ' skipping 4 and 3.
                  Key(f, Keys.Control Or Keys.Down)
                  Assert.True(f.mnuSkin02.Checked)
                  f.Close()
                  ' The chosen skin number is saved on close.
                  Assert.Contains("<intSkinID>2</intSkinID>", File.ReadAllText("Setting.xml"))
              End Sub)
    End Sub

    <Fact>
    Public Sub J10_ObakeSetsOpacityOfBothWindows()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  f.mnuBmenu.PerformClick()
                  f.mnuObake.PerformClick()
                  Dim o = MyProject.Forms.Obake
                  o.TrackBar1.Value = 50
                  ' Setting Value does not raise Scroll, so the handler is called directly. A
                  ' value of 50 gives an opacity of 0.5 on both the main window and the palette,
                  ' compared to two decimal places.
                  o.TrackBar1_Scroll(o.TrackBar1, EventArgs.Empty)
                  Assert.Equal(0.5, f.Opacity, 2)
                  Assert.Equal(0.5, MyProject.Forms.bmenu.Opacity, 2)
                  f.Close()
                  ' The opacity is saved as sukesuke.
                  Assert.Contains("<sukesuke>0.5</sukesuke>", File.ReadAllText("Setting.xml"))
              End Sub)
    End Sub

    <Fact>
    Public Sub J21_HelpOpensHelpChmInTheViewer()
        RunUI(Sub()
                  NewWorkDir()
                  ' help.chm must exist under strBinDir, apart from the working folder.
                  Assert.True(File.Exists(Path.Combine(strBinDir, "help.chm")))
                  Dim strOut As String = Path.Combine(Environment.CurrentDirectory, "help.txt")
                  ' MONO_HELP_VIEWER names the recorder as the viewer, so the file it writes must
                  ' mention help.chm.
                  Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", RecorderScript(strOut))
                  Dim f = StartMain()
                  f.mnuHelp.PerformClick()
                  Assert.Equal("ヘルプを" & vbCrLf & "表示します♪", f.mainDispMess.Text)
                  Assert.Contains("help.chm", WaitForFile(strOut))
              End Sub)
    End Sub

    <Fact>
    Public Sub J25_QuitEndsAndKeepsTheWindowState()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  f.Left = 123
                  f.Top = 45
                  f.mnuBmenu.PerformClick()
                  Dim b = MyProject.Forms.bmenu
                  ' The palette is moved and two more windows are opened, so quitting has several
                  ' open forms to close.
                  b.Location = New Drawing.Point(700, 300)
                  f.mnuPetDB.PerformClick()
                  f.mnuPenaCalc.PerformClick()
                  ' 終了 from the palette's own menu.
                  b.BmenuMnuEnd.PerformClick()
                  ' Quitting from the palette closes every open form, including the main window
                  ' and the palette, within 100 ms of pumping.
                  Pump(100)
                  Assert.Empty(System.Windows.Forms.Application.OpenForms)
                  Assert.True(f.IsDisposed)
                  Assert.True(b.IsDisposed)
                  ' The default-instance field still holds the disposed main window, so quitting
                  ' did not create another one.
                  Assert.Same(f, MyProject.Forms.m_Form1)
                  ' The tray icon is gone too, or its finalizer stalls or crashes the exit.
                  Assert.False(f.NotifyIcon1.Visible)
                  ' Quitting saves the same settings a close does: both windows' positions and the
                  ' fact that the palette was showing.
                  Dim strXml As String = File.ReadAllText("Setting.xml")
                  Assert.Contains("<DisplayLeft>123</DisplayLeft>", strXml)
                  Assert.Contains("<DisplayTop>45</DisplayTop>", strXml)
                  Assert.Contains("<bmenuDisplayLeft>700</bmenuDisplayLeft>", strXml)
                  Assert.Contains("<flgBmenu>true</flgBmenu>", strXml)
              End Sub)
    End Sub
End Class
