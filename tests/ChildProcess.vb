Imports fertilizer_calc

''' <summary>
''' The start of the test program when it runs as a child process for the restart and exit
''' tests; the test runner loads the same file as a test assembly and does not call it.
''' </summary>
Public Module ChildProcess
    Public Sub Main(args As String())
    End Sub
End Module
