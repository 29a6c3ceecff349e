Imports fertilizer_calc

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Every test class joins this collection; when the last test ends the program's windows are
''' closed and its thread ends, so the runner exits cleanly.
''' </summary>
<CollectionDefinition("program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramCollection), IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        OnUi(Sub()
                 For Each open In Application.OpenForms.Cast(Of Form)().ToList()
                     open.Dispose()
                 Next
                 Application.ExitThread()
             End Sub)
    End Sub
End Class

''' <summary>
''' Drives the program's default form instance (My.Forms.all_forms, which Module1 reads) on a
''' thread with a message loop of its own, as a user would: every step runs on that thread.
''' </summary>
Public Module FormDriver
    Private pump As Control

    Private Sub StartPump()
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                pump = New Control()
                                Dim handle = pump.Handle
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>Runs the step on the form's thread and returns what it threw, or Nothing.</summary>
    Public Function Attempt(stepOnUi As Action) As Exception
        If pump Is Nothing Then StartPump()
        Dim thrown As Exception = Nothing
        pump.Invoke(Sub()
                        Try
                            stepOnUi()
                        Catch ex As Exception
                            thrown = ex
                        End Try
                    End Sub)
        Return thrown
    End Function

    Public Sub OnUi(stepOnUi As Action)
        Dim thrown = Attempt(stepOnUi)
        If thrown IsNot Nothing Then Throw New Exception("step failed on the form's thread", thrown)
    End Sub

    ''' <summary>
    ''' Starts the program afresh, as a new start does: a new default instance, shown so its Load
    ''' runs, with an empty working folder for results.txt and the documents.
    ''' </summary>
    Public Function StartForm() As all_forms
        Dim form As all_forms = Nothing
        Dim folder = Path.Combine(Path.GetTempPath(), "fertilizercalc-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        ' A new process starts with the module's arrays empty; n_kg_fix is only written for
        ' N-fixing crops, so a crop of an earlier test would otherwise leave its value behind.
        Array.Clear(fertilizer_1.n_kg_fix, 0, fertilizer_1.n_kg_fix.Length)
        OnUi(Sub()
                 For Each other In Application.OpenForms.Cast(Of Form)().ToList()
                     If other IsNot Global.fertilizer_calc.My.MyProject.Forms.all_forms Then other.Dispose()
                 Next
                 Global.fertilizer_calc.My.MyProject.Forms.all_forms = Nothing
                 form = Global.fertilizer_calc.My.MyProject.Forms.all_forms
                 form.Show()
             End Sub)
        Return form
    End Function

    ''' <summary>Waits for the program's message box, closes it and returns its caption and text.</summary>
    Public Function CloseMessageBox() As String
        For tries = 1 To 100
            Dim shown As String = Nothing
            OnUi(Sub()
                     For Each box In Application.OpenForms.Cast(Of Form)().ToList()
                         If box.GetType().Name = "MessageBoxForm" Then
                             shown = box.Text & vbLf & box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                             box.Close()
                         End If
                     Next
                 End Sub)
            If shown IsNot Nothing Then Return shown
            Thread.Sleep(100)
        Next
        Throw New TimeoutException("no message box was shown")
    End Function

    ''' <summary>Runs the step on the form's thread without waiting for it (for a modal box).</summary>
    Public Sub Later(stepOnUi As Action)
        pump.BeginInvoke(stepOnUi)
    End Sub

    ''' <summary>Chooses each crop in the list and presses +, then types its yield and CV.</summary>
    Public Sub AddCrops(f As all_forms, ParamArray cropYieldCv As String())
        For Each entry In cropYieldCv
            Dim parts = entry.Split(" "c)
            f.ComboBox1.SelectedItem = parts(0)
            f.Button1.PerformClick()
            Dim row = f.ListBox2.Items.Count - 1
            f.Crop_info(1, row).Value = parts(1)
            If parts.Length > 2 Then f.Crop_info(2, row).Value = parts(2)
        Next
    End Sub

    ''' <summary>Soil P and K, a strategy (1 to 4), then ▶ (nutrient requirements).</summary>
    Public Sub Requirements(f As all_forms, pSoil As Integer, kSoil As Integer, strategy As Integer)
        f.TabControl1.SelectedIndex = 0
        f.P_soil.Value = pSoil
        f.K_soil.Value = kSoil
        f.strat.SelectedIndex = strategy - 1
        f.Button2.PerformClick()
    End Sub

    ''' <summary>Chooses the fertilizers, then presses the rates button.</summary>
    Public Sub Rates(f As all_forms, ParamArray fertilizers As String())
        For Each product In fertilizers
            f.ComboBox_fertilizers.SelectedItem = product
        Next
        f.Button3b.PerformClick()
    End Sub

    ''' <summary>The grid's rows (without the new-row line), each cell trimmed.</summary>
    Public Function Rows(grid As DataGridView) As String()()
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).
            Select(Function(r) r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) Trim(CStr(c.Value))).ToArray()).ToArray()
    End Function

    Public Function ResourceLines(text As String) As String()
        Return text.Split({Environment.NewLine}, StringSplitOptions.None)
    End Function
End Module
