''' <summary>
''' Checks the main window's start-up and its Help Test item: the caption, the log's header and
''' version lines, a status-bar clock that shows a date and time and then changes, and the tester
''' opening as an MDI child with an Open Tester log line.
''' </summary>
Public Class MainWindowTests
    Inherits MainWindowTest

    ''' <summary>Lets the window run, for at most three seconds, until the condition holds.</summary>
    Private Sub WaitFor(ByVal Condition As Func(Of Boolean))
        ' WaitFor returns after three seconds even when the condition is still false, which leaves
        ' the next assertion to fail.
        Dim Until As Date = Now.AddSeconds(3)
        Do Until Condition() OrElse Now > Until
            Pump()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    <Fact> Sub StartLogsHeaderAndAssembliesAndRunsTheClock()
        Assert.Equal("Ultima Online Landscaper", Main.Text)
        Assert.Equal("Ultima Online Landscaper", LogLines(0))
        Assert.StartsWith("Date:" & Now.ToString("dd/MMM/yyyy"), LogLines(1))
        Assert.Contains("UOLandscaper version:1.0.0.0", LogLines)
        Assert.Contains("Ultima version:1.0.0.0", LogLines)

        WaitFor(Function() Main.TimeStatus.Text <> "")
        Dim Clock As String = Main.TimeStatus.Text
        Assert.Matches("^\d\d/\S+/\d{4} \d\d:\d\d:\d\d", Clock)
        WaitFor(Function() Main.TimeStatus.Text <> Clock)
        Assert.Matches("^\d\d/\S+/\d{4} \d\d:\d\d:\d\d", Main.TimeStatus.Text)
        Assert.NotEqual(Clock, Main.TimeStatus.Text)
    End Sub

    <Fact> Sub HelpTestOpensTheTesterInsideTheMainWindow()
        Dim Tester As Frm_Tester = Open(Of Frm_Tester)(Main.MenuItem17)

        Assert.True(Tester.Visible)
        Assert.Same(Main, Tester.MdiParent)
        Assert.Matches("^\[\d\d/\S+ .+\] Open Tester$", LogLines.Last(Function(l) l <> ""))
    End Sub

End Class
