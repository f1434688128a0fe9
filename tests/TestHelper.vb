Imports System.IO
Imports System.Threading
Imports SealClock.My

''' <summary>
''' Runs each test body on one UI thread in a fresh working folder holding resource/, as the
''' program runs from its output folder.
''' </summary>
Public Module TestHelper
    Private ReadOnly queue As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private uiThread As Thread
    ''' <summary>An exception that a form's handler let through during the test.</summary>
    Private uiError As Exception
    Public strBinDir As String = AppDomain.CurrentDomain.BaseDirectory

    Public Sub RunUI(ByVal body As Action)
        If uiThread Is Nothing Then
            uiThread = New Thread(Sub()
                                      AddHandler System.Windows.Forms.Application.ThreadException, Sub(o, ev) uiError = ev.Exception
                                      For Each a In queue.GetConsumingEnumerable()
                                          a()
                                      Next
                                  End Sub)
            uiThread.IsBackground = True
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
        Dim err As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        queue.Add(Sub()
                      Try
                          uiError = Nothing
                          ParkMouse()
                          body()
                          If uiError IsNot Nothing Then Throw uiError
                      Catch ex As Exception
                          err = ex
                      Finally
                          Environment.SetEnvironmentVariable("TZ", Nothing)
                          TimeZoneInfo.ClearCachedData()
                          For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
                              f.Dispose()
                          Next
                          done.Set()
                      End Try
                  End Sub)
        done.WaitOne()
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    ''' <summary>
    ''' Moves the local clock that the program reads to dt's time of day, keeping the real
    ''' seconds: a time zone of that offset, made with zic, becomes TZ.
    ''' </summary>
    Public Sub SetClock(ByVal dt As Date)
        Dim intMinutes As Integer = CInt(Math.Floor((dt - Date.UtcNow).TotalMinutes + 0.5))
        ' Only the time of day counts: the offset is kept within the ±14 h a time zone may have.
        intMinutes = ((intMinutes + 720) Mod 1440 + 1440) Mod 1440 - 720
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "sealclock_tz" & intMinutes)
        Directory.CreateDirectory(strDir)
        File.WriteAllText(Path.Combine(strDir, "src"), "Zone SealTest " & If(intMinutes < 0, "-", "") & (Math.Abs(intMinutes) \ 60) & ":" & (Math.Abs(intMinutes) Mod 60).ToString("00") & " - STT" & vbLf)
        Process.Start("zic", "-d " & strDir & " " & Path.Combine(strDir, "src")).WaitForExit()
        Environment.SetEnvironmentVariable("TZ", Path.Combine(strDir, "SealTest"))
        TimeZoneInfo.ClearCachedData()
    End Sub

    ''' <summary>Pumps until the program's clock reads dt or later.</summary>
    Public Sub PumpUntil(ByVal dt As Date)
        Do While Date.Now < dt
            Pump(100)
        Loop
    End Sub

    ''' <summary>A new working folder with a copy of resource/, made current.</summary>
    Public Function NewWorkDir() As String
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "sealclock_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(strDir, "resource"))
        For Each f In Directory.GetFiles(Path.Combine(strBinDir, "resource"))
            File.Copy(f, Path.Combine(strDir, "resource", Path.GetFileName(f)))
        Next
        Environment.CurrentDirectory = strDir
        ' Today's date keeps the daily version check from opening.
        File.WriteAllText("Setting.xml", "<?xml version=""1.0""?><Settings><VersionCheckDate>" & Format(Date.Now, "yyyyMMdd") & "</VersionCheckDate><flgBmenu>false</flgBmenu></Settings>")
        Return strDir
    End Function

    ''' <summary>Starts the main form as the program does.</summary>
    Public Function StartMain() As SealClock.Form1
        Dim f = MyProject.Forms.Form1
        f.Show()
        Pump(50)
        Return f
    End Function

    ''' <summary>Clicks a control through its own Click handler.</summary>
    Public Sub Press(ByVal c As Control)
        CallOn(c, "OnClick", EventArgs.Empty)
    End Sub

    Public Sub CallOn(ByVal c As Control, ByVal strName As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(strName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {e})
    End Sub

    ''' <summary>A script that records its arguments in strOut, for BROWSER and MONO_HELP_VIEWER.</summary>
    Public Function RecorderScript(ByVal strOut As String) As String
        Dim strScript As String = Path.Combine(Environment.CurrentDirectory, "record.sh")
        File.WriteAllText(strScript, "#!/bin/sh" & vbLf & "echo ""$@"" >> '" & strOut & "'" & vbLf)
        Process.Start("chmod", "+x " & strScript).WaitForExit()
        Return strScript
    End Function

    ''' <summary>Waits until the file exists and returns its text.</summary>
    Public Function WaitForFile(ByVal strFile As String) As String
        Dim sw = Stopwatch.StartNew()
        Do Until File.Exists(strFile) OrElse sw.ElapsedMilliseconds > 10000
            Pump(50)
        Loop
        Pump(100)
        Return File.ReadAllText(strFile)
    End Function

    ''' <summary>Presses and releases a key through the form's own key handlers.</summary>
    Public Sub Key(ByVal c As Control, ByVal k As Keys)
        CallOn(c, "OnKeyDown", New KeyEventArgs(k))
        CallOn(c, "OnKeyUp", New KeyEventArgs(k))
    End Sub

    ''' <summary>
    ''' Puts the mouse on (x, y) of the form's client area, where the handlers read it, and clicks
    ''' through the form's own mouse handlers.
    ''' </summary>
    Public Sub ClickAt(ByVal c As Control, ByVal x As Integer, ByVal y As Integer)
        Cursor.Position = c.PointToScreen(New Drawing.Point(x, y))
        Pump(30)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
        CallOn(c, "OnMouseDown", e)
        CallOn(c, "OnMouseUp", e)
        CallOn(c, "OnClick", e)
        ParkMouse()
    End Sub

    ''' <summary>
    ''' Keeps the pointer off the windows, so that no mouse message reaches a window after the test
    ''' closed it.
    ''' </summary>
    Public Sub ParkMouse()
        Cursor.Position = New Drawing.Point(Screen.PrimaryScreen.Bounds.Width - 1, Screen.PrimaryScreen.Bounds.Height - 1)
    End Sub

    Public Sub Pump(ByVal ms As Integer)
        Dim sw = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            Thread.Sleep(5)
        Loop While sw.ElapsedMilliseconds < ms
    End Sub

    ''' <summary>
    ''' Runs act and closes each message box it shows, returning the messages' texts.
    ''' </summary>
    Public Function AnswerMsgBox(ByVal act As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       texts.Add(If(fi Is Nothing, f.Text, CStr(fi.GetValue(f))))
                                       f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return texts
    End Function
End Module
