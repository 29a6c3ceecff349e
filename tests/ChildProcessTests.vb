''' <summary>Restart and exit, each pressed in a program started as a child process.</summary>
Public Class ChildProcessTests
    ''' <summary>Runs the child, which presses the button; True when it ended within a minute.</summary>
    Private Function RunChild(button As String, marker As String) As Boolean
        Using child = Process.Start(New ProcessStartInfo("mono", """" & GetType(ChildProcess).Assembly.Location & """ " & button & " """ & marker & """") With {.UseShellExecute = False})
            Dim ended = child.WaitForExit(60000)
            If Not ended Then child.Kill()
            Return ended
        End Using
    End Function

    <Theory>
    <InlineData("Button4")>
    <InlineData("Button4b")>
    <InlineData("Button7")>
    Public Sub RestartStartsTheProgramAgain(button As String)
        Dim marker = Path.GetTempFileName()
        File.Delete(marker)
        Assert.True(RunChild(button, marker), "the program closes to start again")
        For wait = 1 To 600
            If File.Exists(marker) AndAlso File.ReadAllText(marker) <> "" Then Exit For
            Thread.Sleep(100)
        Next
        Assert.Equal("started again", File.ReadAllText(marker))
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        Dim marker = Path.GetTempFileName()
        File.Delete(marker)
        Assert.True(RunChild("Button1b", marker), "exit ends the program")
        Thread.Sleep(3000)
        Assert.False(File.Exists(marker), "exit does not start the program again")
    End Sub
End Class
