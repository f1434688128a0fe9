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
End Class
