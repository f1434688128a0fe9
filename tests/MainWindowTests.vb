Imports System.IO
Imports SealClock.My

<Collection("UI")>
Public Class MainWindowTests

    <Fact>
    Public Sub J01_StartLoadsResourcesAndKeepsSettings()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  Assert.Equal(194, f.hasImageResource.Count)
                  Assert.Equal(14, f.hasSoundResource.Count)
                  Assert.Matches("^\d\d:\d\d:\d\d$", f.timeDisp.Text)
                  f.mnuDateshow.PerformClick()
                  f.Close()
                  Assert.Contains("<DateShow>true</DateShow>", File.ReadAllText("Setting.xml"))
                  Dim f2 = StartMain()
                  Assert.NotSame(f, f2)
                  Assert.True(f2.mnuDateshow.Checked)
                  Assert.NotEqual("", f2.DateDisp.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub J02_StopwatchStartSplitStopReset()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  Key(f, Keys.Control Or Keys.Q)
                  Assert.Equal("時間を計ってるよ～", f.mainDispMess.Text)
                  Pump(150)
                  Assert.Matches("^00:00:00:\d\d$", f.timeDispSTW.Text)
                  Assert.NotEqual("00:00:00:00", f.timeDispSTW.Text)
                  Key(f, Keys.Control Or Keys.Q)
                  Pump(30)
                  Dim strSplit As String = f.timeDispSTW.Text
                  Pump(150)
                  Assert.Equal(strSplit, f.timeDispSTW.Text)
                  Key(f, Keys.Control Or Keys.Q)
                  Pump(30)
                  Assert.True(f.timeDispSTW.Text > strSplit)
                  Key(f, Keys.Control Or Keys.W)
                  Dim strStop As String = f.timeDispSTW.Text
                  Pump(100)
                  Assert.Equal(strStop, f.timeDispSTW.Text)
                  Key(f, Keys.Control Or Keys.E)
                  Assert.Equal("", f.timeDispSTW.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub J03_PetTimerRunsOutAndRestartsInAutoMode()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  f.tmrown = 5
                  ClickAt(f, 300, 130)
                  Assert.True(f.tmrPet.Enabled)
                  Assert.Equal(5000, f.tmrPet.Interval)
                  f.tmrPet.Interval = 100
                  Pump(200)
                  Assert.Equal("はやく" & vbCrLf & "ごはんあげて～＞＜", f.mainDispMess.Text)
                  Assert.Equal(3000, f.tmrPet.Interval)
                  ' Stop, then auto mode keeps the interval and restarts.
                  Key(f, Keys.Control Or Keys.Z)
                  Assert.False(f.tmrPet.Enabled)
                  f.mnuAutoMode.PerformClick()
                  Assert.True(f.flgAutoTimer)
                  Key(f, Keys.Control Or Keys.Z)
                  f.tmrPet.Interval = 100
                  Pump(250)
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
                  Assert.Equal(1, f.intInputTimerStatus)
                  Dim it = MyProject.Forms.InputTime
                  For Each k In {Keys.D0, Keys.D1, Keys.D3, Keys.D0, Keys.Enter}
                      Key(it, k)
                  Next
                  Pump(30)
                  Assert.Equal(90, f.tmrown)
                  Assert.Equal(0, f.intInputTimerStatus)
              End Sub)
    End Sub

    <Fact>
    Public Sub J05_AlarmSetFiresOnceOrEveryDay()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  f.mnuTimerAlarm.PerformClick()
                  Dim it = MyProject.Forms.InputTime
                  For Each k In {Keys.D0, Keys.D7, Keys.D4, Keys.D5, Keys.Enter}
                      Key(it, k)
                  Next
                  Assert.Equal("07:45:00", f.strAlarm)
                  Assert.True(f.mnuTimerAlarmSet.Checked)
                  Assert.Equal(0, f.intInputTimerStatus)

                  ' One-time alarm at the clock's current second: fires and disarms.
                  f.strAlarm = Format(Date.Now, "HH:mm:ss")
                  Pump(1100)
                  Assert.Equal("時間だよ～♪", f.mainDispMess.Text)
                  Assert.False(f.mnuTimerAlarmSet.Checked)

                  ' Everyday alarm stays armed.
                  f.mnuTimerAlarmEveryday.PerformClick()
                  Assert.True(f.mnuTimerAlarmSet.Checked)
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
                  For Each k In {Keys.D2, Keys.D4, Keys.D0, Keys.D0}
                      Key(it, k)
                  Next
                  Dim msgs = AnswerMsgBox(Sub() Key(it, Keys.Enter))
                  Assert.Contains("２４より大きい時間は入力できません", msgs)
                  Assert.Equal("00:00:00", f.strAlarm)
                  Assert.Equal(2, f.intInputTimerStatus)
              End Sub)
    End Sub

    <Fact>
    Public Sub J05_AlarmJustAfterMidnightFires()
        RunUI(Sub()
                  SetClock(Date.Today.AddDays(1).AddSeconds(1))
                  NewWorkDir()
                  Dim f = StartMain()
                  f.strAlarm = "00:00:03"
                  f.mnuTimerAlarmSet.PerformClick()
                  Pump(3500)
                  Assert.Equal("時間だよ～♪", f.mainDispMess.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub J06_TimeSignalShowsTheHourAndClears()
        RunUI(Sub()
                  SetClock(Date.Today.AddHours(13).AddSeconds(3598))
                  NewWorkDir()
                  Dim f = StartMain()
                  f.mnuTimeSignal.PerformClick()
                  Pump(3500)
                  Assert.Equal("2時です～" & vbCrLf & "ちょっとウトウト…", f.mainDispMess.Text)
                  SetClock(Date.Today.AddHours(14).AddSeconds(31))
                  Pump(1500)
                  Assert.Equal("", f.mainDispMess.Text)
                  Assert.False(f.flgTimeSignal)
              End Sub)
    End Sub
End Class
