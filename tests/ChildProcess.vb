''' <summary>
''' The start of the test program when it runs as a child process for the restart and exit
''' tests: it starts the program's default form and presses the named button. A start that
''' Application.Restart made writes the marker file instead. The test runner loads the same file
''' as a test assembly and does not call this.
''' </summary>
Public Module ChildProcess
    Public Sub Main(args As String())
        If Environment.GetEnvironmentVariable("FERTILIZERCALC_STARTED_AGAIN") IsNot Nothing Then
            File.WriteAllText(args(1), "started again")
            Return
        End If
        Environment.SetEnvironmentVariable("FERTILIZERCALC_STARTED_AGAIN", "1")
        Dim form = Global.fertilizer_calc.My.MyProject.Forms.all_forms
        Dim button = CType(form.Controls.Find(args(0), True).Single(), Button)
        AddHandler form.Shown, Sub()
                                   form.TabControl1.SelectedTab = CType(button.Parent, TabPage)
                                   button.PerformClick()
                               End Sub
        Application.Run(form)
    End Sub
End Module
