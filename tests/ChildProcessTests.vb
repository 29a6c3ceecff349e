''' <summary>Restart and exit, each pressed in a program started as a child process.</summary>
Public Class ChildProcessTests
    Private Function RunChild(button As String, marker As String) As Process
        Return Process.Start(New ProcessStartInfo("mono", """" & GetType(ChildProcess).Assembly.Location & """ " & button & " """ & marker & """") With {.UseShellExecute = False})
    End Function

    <Theory>
    <InlineData("Button4")>
    <InlineData("Button4b")>
    <InlineData("Button7")>
    Public Sub RestartStartsTheProgramAgain(button As String)
        Dim marker = Path.GetTempFileName()
        File.Delete(marker)
        Using child = RunChild(button, marker)
            Dim ended = child.WaitForExit(60000)
            If Not ended Then child.Kill()
            Assert.True(ended, "the program closes to start again")
        End Using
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
        Using child = RunChild("Button1b", marker)
            Dim ended = child.WaitForExit(60000)
            If Not ended Then child.Kill()
            Assert.True(ended, "exit ends the program")
        End Using
        Thread.Sleep(3000)
        Assert.False(File.Exists(marker), "exit does not start the program again")
    End Sub
End Class
