Imports System.IO
Imports SealClock.My

<Collection("UI")>
Public Class ToolWindowTests

    <Fact>
    Public Sub J24_BmenuLinkHandsItsPageToTheOpener()
        RunUI(Sub()
                  NewWorkDir()
                  Dim strOut As String = Path.Combine(Environment.CurrentDirectory, "opened.txt")
                  Environment.SetEnvironmentVariable("BROWSER", RecorderScript(strOut))
                  Dim f = StartMain()
                  f.mnuBmenu.PerformClick()
                  Press(MyProject.Forms.bmenu.BmenuSeagle)
                  Assert.Equal("http://webap.sitehost.example/seagle/search/", WaitForFile(strOut).Trim())
              End Sub)
    End Sub
End Class
