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
    Public strBinDir As String = AppDomain.CurrentDomain.BaseDirectory

    Public Sub RunUI(ByVal body As Action)
        If uiThread Is Nothing Then
            uiThread = New Thread(Sub()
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
                          body()
                      Catch ex As Exception
                          err = ex
                      Finally
                          For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                              f.Dispose()
                          Next
                          done.Set()
                      End Try
                  End Sub)
        done.WaitOne()
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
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
