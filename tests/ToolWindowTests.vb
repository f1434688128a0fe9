Imports System.IO
Imports SealClock.My

''' <summary>
''' Tests in this xUnit collection never run in parallel. That matters because every test shares the
''' one UI thread in TestHelper, the process's current directory and environment variables such as
''' TZ and BROWSER.
''' </summary>
<Collection("UI")>
Public Class ToolWindowTests

    ''' <summary>Answers the file dialog that act opens with strFile.</summary>
    Private Sub AnswerFileDialog(ByVal strFile As String, ByVal act As Action)
        ' A Windows Forms timer ticks on the UI thread, and it keeps ticking inside the modal
        ' dialog's own message loop. That lets it fill in the dialog while act is still blocked
        ' waiting for the dialog to return.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each fm As Form In System.Windows.Forms.Application.OpenForms.Cast(Of Form).ToList()
                                   ' The first modal form found is taken to be the file dialog.
                                   If fm.Modal Then
                                       ' The timer stops before it answers, so a later tick cannot
                                       ' type into a second modal form that the same act might
                                       ' open.
                                       t.Stop()
                                       ' As a user does: the file name into its box, then Open.
                                       fm.Controls.OfType(Of ComboBox).First(Function(c) c.Text = "").Text = strFile
                                       fm.Controls.OfType(Of Button).First(Function(c) c.Text = "Open").PerformClick()
                                   End If
                               Next
                           End Sub
        t.Start()
        ' act returns only after the dialog has been answered and closed, so its effects can be
        ' asserted as soon as this method returns.
        act()
        t.Dispose()
    End Sub

    <Fact>
    Public Sub J11_FishingTimerFromBaitCount()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  f.mnuFish.PerformClick()
                  Dim fi = MyProject.Forms.Fishing
                  ' Start with no bait entered shows a message box and leaves the fishing timer
                  ' off. AnswerMsgBox closes that box and collects its text.
                  Assert.Contains("餌がセットされていませんよー", AnswerMsgBox(Sub() Press(fi.btnStart)))
                  Assert.False(f.tmrFishing.Enabled)
                  ' Keys 0, 0, 5 then Enter enter a bait count of 5, which is checked below
                  ' through f.intFishing.
                  For Each k In {Keys.D0, Keys.D0, Keys.D5, Keys.Enter}
                      Key(fi, k)
                  Next
                  Assert.Equal("終了残り時間：  00:07:30:00", fi.lblTime.Text)
                  Press(fi.btnStart)
                  ' 450000 ms is the 7 min 30 s shown on the label, which is 5 baits at 90 s each.
                  Assert.Equal(450000, f.tmrFishing.Interval)
                  Assert.True(f.tmrFishing.Enabled)
                  ' The pump gives the running timer and the form's messages time to be handled
                  ' before Stop is pressed.
                  Pump(200)
                  Press(fi.btnStop)
                  ' Stopping keeps the entered count rather than resetting it.
                  Assert.Equal(5, f.intFishing)
                  Assert.False(f.tmrFishing.Enabled)
                  Press(fi.btnFishhook)
                  Assert.True(f.flgFishhook)
                  Press(fi.btnStart)
                  ' With the fishhook on, the same 5 baits give 270000 ms, which is 54 s each,
                  ' three fifths of the plain interval.
                  Assert.Equal(270000, f.tmrFishing.Interval)
              End Sub)
    End Sub

    <Fact>
    Public Sub J12_LunchBagEndsWithItsMessageAndSound()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  ' Any existing file works as the custom end sound. Its path only has to exist,
                  ' so the custom-sound branch is taken.
                  f.strSoundUPetBagAlarm = Path.Combine(strBinDir, "help.chm")
                  f.mnuPetBentoCalc.PerformClick()
                  Dim pb = MyProject.Forms.PetBag
                  Key(pb, Keys.D0)
                  Key(pb, Keys.D0)
                  Key(pb, Keys.D1)
                  Key(pb, Keys.Enter)
                  ' Keys 0, 0, 1 then Enter set a bag count of 1.
                  Assert.Equal(1, f.intPetBag)
                  ' The click at (350, 120) of the panel acts as Start, and the click at (350,
                  ' 160) further down acts as Stop.
                  ClickAt(pb, 350, 120)
                  ' A count of 1 gives 180000 ms, which is 3 minutes per bag.
                  Assert.Equal(180000, f.tmrPetBag.Interval)
                  ' Shortening the interval to 100 ms lets the 300 ms pump let the timer fire, so
                  ' the end message and sound happen without waiting 3 minutes.
                  f.tmrPetBag.Interval = 100
                  Pump(300)
                  Assert.Equal("育ったかな？？", f.mainDispMess.Text)
                  Assert.False(f.tmrPetBag.Enabled)
                  ' The bag's own custom sound was asked for (its player, winmm, is missing here).
                  Assert.Contains("winmm", File.ReadAllText("log.txt"))
                  ' Stop with no run in progress keeps a newly entered count.
                  For Each k In {Keys.D0, Keys.D0, Keys.D2, Keys.Enter}
                      Key(pb, k)
                  Next
                  ClickAt(pb, 350, 160)
                  ' Stop pressed with no run in progress keeps the newly entered count of 2.
                  Assert.Equal(2, f.intPetBag)
                  ' Start on a panel reopened mid-run keeps the run's timer.
                  ClickAt(pb, 350, 120)
                  ' Two bags give 360000 ms, twice the single-bag interval.
                  Assert.Equal(360000, f.tmrPetBag.Interval)
                  pb.Close()
                  ' After Close, MyProject.Forms hands out a fresh PetBag instance. The check that
                  ' follows shows that Start on a new panel reuses the main form's running timer.
                  f.mnuPetBentoCalc.PerformClick()
                  ClickAt(MyProject.Forms.PetBag, 350, 120)
                  Assert.Equal(360000, f.tmrPetBag.Interval)
              End Sub)
    End Sub

    <Fact>
    Public Sub J13_SealCalcWorksLeftToRight()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  f.mnuSealCalc.PerformClick()
                  Dim c = MyProject.Forms.SealCalc
                  For Each k In {Keys.D1, Keys.D2, Keys.Add, Keys.D3, Keys.Return}
                      Key(c, k)
                  Next
                  ' Keys 1, 2, +, 3 then Return: 12 + 3 = 15.
                  Assert.Equal("15", c.lblResult.Text.Trim())
                  For Each k In {Keys.D5, Keys.Add, Keys.D3, Keys.Multiply, Keys.D2, Keys.Return}
                      Key(c, k)
                  Next
                  ' Operators apply left to right, not by precedence: 5 + 3 gives 8, then × 2
                  ' gives 16, not 11.
                  Assert.Equal("16", c.lblResult.Text.Trim())
                  For Each k In {Keys.D1, Keys.D2, Keys.D3, Keys.Back}
                      Key(c, k)
                  Next
                  ' Back removes the last digit, so 123 becomes 12. Delete then clears the entry
                  ' to 0.
                  Assert.Equal("12", c.lblResult.Text.Trim())
                  Key(c, Keys.Delete)
                  Assert.Equal("0", c.lblResult.Text.Trim())
                  ' Division by zero shows the error.
                  For Each k In {Keys.D5, Keys.Divide, Keys.D0, Keys.Return}
                      Key(c, k)
                  Next
                  Assert.StartsWith("エラー", c.lblResult.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub J17_SoundRowsChangeTheirOwnSoundAndAreKept()
        RunUI(Sub()
                  NewWorkDir()
                  Dim strPet As String = Path.Combine(Environment.CurrentDirectory, "pet.wav")
                  Dim strAlarm As String = Path.Combine(Environment.CurrentDirectory, "alarm.wav")
                  File.WriteAllText(strPet, "")
                  File.WriteAllText(strAlarm, "")
                  Dim f = StartMain()
                  f.mnuSoundChange.PerformClick()
                  Dim sc = MyProject.Forms.SoundChange
                  ' Each row's buttons sit above its label: スタート・ストップ, then アラーム.
                  For Each b In {sc.btnTimerAlarmStartStopPlay, sc.btnTimerAlarmStartStopReset, sc.btnTimerAlarmStartStopChange}
                      ' Top coordinates confirm the row layout. The start/stop buttons lie between
                      ' the form top and their label. The alarm buttons lie between the two
                      ' labels.
                      Assert.InRange(b.Top, 0, sc.lblTimerAlarmStartStop.Top)
                  Next
                  For Each b In {sc.btnTimerAlarmAlarmPlay, sc.btnTimerAlarmAlarmReset, sc.btnTimerAlarmAlarmChange}
                      Assert.InRange(b.Top, sc.lblTimerAlarmStartStop.Top, sc.lblTimerAlarmAlarm.Top)
                  Next
                  ' Top row: the pet timer's スタート・ストップ.
                  AnswerFileDialog(strPet, Sub() Press(sc.btnTimerAlarmStartStopChange))
                  ' The chosen file goes into the pet start/stop sound only. The unchanged alarm
                  ' path checked below shows that each row sets its own sound.
                  Assert.Equal(strPet, f.strSoundUPet)
                  Assert.EndsWith("pet.wav", sc.lblTimerAlarmStartStop.Text)
                  Assert.Equal("", f.strSoundUAlarm)
                  ' Its preview plays that custom sound (its player, winmm, is missing here).
                  File.WriteAllText("log.txt", "")
                  Press(sc.btnTimerAlarmStartStopPlay)
                  Assert.Contains("winmm", File.ReadAllText("log.txt"))
                  ' Second row: アラーム.
                  AnswerFileDialog(strAlarm, Sub() Press(sc.btnTimerAlarmAlarmChange))
                  Assert.Equal(strAlarm, f.strSoundUAlarm)
                  Assert.EndsWith("alarm.wav", sc.lblTimerAlarmAlarm.Text)
                  Assert.Equal(strPet, f.strSoundUPet)
                  Press(sc.btnTimerAlarmStartStopReset)
                  Assert.Equal("", f.strSoundUPet)
                  ' Reset clears the stored path and shows "Default" in the row's label.
                  Assert.Equal("Default", sc.lblTimerAlarmStartStop.Text)
                  Press(sc.btnTimerAlarmAlarmReset)
                  Assert.Equal("", f.strSoundUAlarm)
                  ' The lunch bag's end sound is kept across a restart.
                  AnswerFileDialog(strAlarm, Sub() Press(sc.btnPetBagStopChange))
                  ' Closing the main form and fetching it again through StartMain yields a new
                  ' Form1 instance. The assertion therefore reads the sound path back from saved
                  ' settings, not from memory.
                  sc.Close()
                  f.Close()
                  Assert.Equal(strAlarm, StartMain().strSoundUPetBagAlarm)
              End Sub)
    End Sub

    <Fact>
    Public Sub J18_BmenuButtonsCallTheirToolsAndCloseClears()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  f.mnuBmenu.PerformClick()
                  Dim b = MyProject.Forms.bmenu
                  Assert.True(f.flgBmenu)
                  ' Each of the three pet buttons switches its mode on the main form: auto mode,
                  ' the 8-minute timer and the free-timer input state.
                  Press(b.BmenuPetAuto)
                  Assert.True(f.mnuAutoMode.Checked)
                  Press(b.BmenuPet8min)
                  Assert.True(f.mnuTmrPet8.Checked)
                  Press(b.BmenuPetFreetimer)
                  Assert.Equal(1, f.intInputTimerStatus)
                  ' Each picture box is paired with the Name of the form it is expected to open.
                  Dim tools As New Dictionary(Of PictureBox, String) From {
                      {b.BmenuSound, "SoundChange"}, {b.BmenuPetbag, "PetBag"}, {b.BmenuFishing, "Fishing"},
                      {b.BmenuSealCalc, "SealCalc"}, {b.BmenuImadoko, "Imadoko"}, {b.BmenuExp, "PenaCalc"},
                      {b.BmenuPetDB, "PetInfo"}, {b.BmenuItemDB, "ItemInfo"}}
                  For Each kv In tools
                      Press(kv.Key)
                      ' The short pump lets the new form be shown before the open forms are
                      ' listed.
                      Pump(30)
                      Assert.Contains(kv.Value, System.Windows.Forms.Application.OpenForms.Cast(Of Form).Select(Function(x) x.Name))
                  Next
                  Press(b.BmenuClose)
                  Pump(30)
                  Assert.False(f.flgBmenu)
                  Assert.False(f.mnuBmenu.Checked)
              End Sub)
    End Sub

    <Fact>
    Public Sub J19_NtpServerAnswersAndIsStoredOnlyThen()
        RunUI(Sub()
                  NewWorkDir()
                  Dim dt As Date = New SealClock.GetNTP().DoSocketNTPTime("127.0.0.1")
                  Assert.InRange((dt - Date.Now).TotalSeconds, -5, 5)
                  Dim f = StartMain()
                  f.mnuNtpServer.PerformClick()
                  Dim w = MyProject.Forms.ChangeNTPServer
                  Assert.Equal("ntp.ring.gr.jp", w.txtNtpServerUrl.Text)
                  w.txtNtpServerUrl.Text = "127.0.0.1"
                  ' OK queries the typed server before storing it. Here it answers, so strNtpUrl
                  ' takes the new address.
                  w.OK_Button.PerformClick()
                  Assert.Equal("127.0.0.1", f.strNtpUrl)
                  ' ネットde時間あわせ: the clock stand-in prints the server's date and time.
                  Dim swOut As New StringWriter
                  Dim twOld As TextWriter = Console.Out
                  ' Console output is captured to read the line printed when the clock is set. The
                  ' Finally restores the old writer, so a failing assert does not swallow later
                  ' output.
                  Console.SetOut(swOut)
                  Try
                      ' An empty list means the successful sync shows no message box. It reports
                      ' only through mainDispMess.
                      Assert.Empty(AnswerMsgBox(Sub() f.mnuGetNTP.PerformClick()))
                  Finally
                      Console.SetOut(twOld)
                  End Try
                  Assert.Equal("時間の修正、" & vbCrLf & "完了しましたっ♪", f.mainDispMess.Text)
                  Assert.Contains("system clock date: " & Format(Date.Now, "yyyy/MM/dd"), swOut.ToString())
                  ' Nothing answers on 127.0.0.2: the address is kept.
                  f.mnuNtpServer.PerformClick()
                  w = MyProject.Forms.ChangeNTPServer
                  w.txtNtpServerUrl.Text = "127.0.0.2"
                  Assert.Contains("時刻データが取得できませんでした。" & vbCrLf & "URLを更新しませんでした。", AnswerMsgBox(Sub() w.OK_Button.PerformClick()))
                  Assert.Equal("127.0.0.1", f.strNtpUrl)
              End Sub)
    End Sub

    <Fact>
    Public Sub J20_AboutShowsTheVersionAndOpensStaff()
        RunUI(Sub()
                  NewWorkDir()
                  Dim f = StartMain()
                  f.mnuAbout.PerformClick()
                  Dim a = MyProject.Forms.About
                  Assert.Equal("Ver. 3.7", a.lblVer.Text)
                  ' Ten clicks on Label1 are not enough. The eleventh click opens the staff form.
                  For i = 1 To 10
                      Press(a.Label1)
                  Next
                  Assert.DoesNotContain("staff", System.Windows.Forms.Application.OpenForms.Cast(Of Form).Select(Function(x) x.Name))
                  Press(a.Label1)
                  Dim s = MyProject.Forms.staff
                  Assert.True(s.Visible)
                  Assert.Equal("Ver. 3.7", s.lblVer.Text)
                  Key(s, Keys.Escape)
                  ' Escape closes and disposes the staff form through its own key handler.
                  Assert.True(s.IsDisposed)
              End Sub)
    End Sub

    <Fact>
    Public Sub J22_VersionCheckComparesTheFeedWithThisVersion()
        RunUI(Sub()
                  NewWorkDir()
                  StartMain()
                  Dim strFeed As String = Path.Combine(Environment.CurrentDirectory, "feed.xml")
                  Dim check = Function(strSubject As String) As String
                                  ' The feed holds a second item with a higher version. The "最新"
                                  ' result for 3.7 shows that only the item whose title matches is
                                  ' compared.
                                  File.WriteAllText(strFeed, "<?xml version=""1.0""?><rss><channel><title>soft</title><item><title>Other</title><subject>Other 9.9.9.9</subject></item><item><title>SealClock</title><subject>" & strSubject & "</subject></item></channel></rss>")
                                  Dim vc = MyProject.Forms.VersionCheck
                                  vc.strFeedUrl = strFeed
                                  ' The label is read right after Show, so the feed is fetched and
                                  ' compared while the form loads.
                                  vc.Show()
                                  Dim strText As String = vc.lblMessage.Text
                                  ' Closing disposes the form, so the next call gets a new
                                  ' VersionCheck instance with its own strFeedUrl.
                                  vc.Close()
                                  Return strText
                              End Function
                  Assert.Contains("3.8", check("SealClock 3.8"))
                  Assert.Contains("最新", check("SealClock 3.7"))
                  ' With the feed file gone, the fetch fails and the label shows the failure
                  ' message instead of a comparison.
                  File.Delete(strFeed)
                  Dim vc2 = MyProject.Forms.VersionCheck
                  vc2.strFeedUrl = strFeed
                  vc2.Show()
                  Assert.Contains("できませんでした", vc2.lblMessage.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub J24_BmenuLinkHandsItsPageToTheOpener()
        RunUI(Sub()
                  NewWorkDir()
                  Dim strOut As String = Path.Combine(Environment.CurrentDirectory, "opened.txt")
                  ' BROWSER names the recorder script, so the page the link opens is written to
                  ' strOut instead of a browser.
                  Environment.SetEnvironmentVariable("BROWSER", RecorderScript(strOut))
                  Dim f = StartMain()
                  f.mnuBmenu.PerformClick()
                  Press(MyProject.Forms.bmenu.BmenuSeagle)
                  ' WaitForFile gives the opener up to 10 s to run before the recorded arguments
                  ' are read.
                  Assert.Equal("http://webap.sitehost.example/seagle/search/", WaitForFile(strOut).Trim())
              End Sub)
    End Sub
End Class
