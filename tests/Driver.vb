Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a person would: a timer on the test's thread runs each step in
''' turn once the form it waits for is open, and the program's files are put where it reads them.
''' </summary>
Friend Module Driver
    Friend ReadOnly Bin As String = Path.GetDirectoryName(New Uri(GetType(Driver).Assembly.CodeBase).LocalPath)
    Friend ReadOnly Data As String = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData

    ''' <summary>
    ''' Puts the language files into the data folder and the template and guide beside the running
    ''' executable, as the start command and the build do for WindowsApplication1.exe.
    ''' </summary>
    Friend Sub InstallProgramFiles()
        My.Computer.FileSystem.CopyDirectory(Path.Combine(Bin, "Lingua"), Path.Combine(Data, "Lingua"), True)
        For Each name In {"db1.mdb", "Guida_ERA_abbigliamento.pdf"}
            File.Copy(Path.Combine(Bin, name), Path.Combine(Application.StartupPath, name), True)
        Next
    End Sub

    ''' <summary>
    ''' Starts a timer that runs the first step on each tick until it returns True, then the next.
    ''' A step still waiting after 20 seconds closes every form, so the test ends instead of hanging.
    ''' </summary>
    Friend Sub Steps(ParamArray todo() As Func(Of Boolean))
        Dim queue As New Queue(Of Func(Of Boolean))(todo)
        Dim ticks As Integer
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ticks += 1
                If queue.Peek()() Then
                    queue.Dequeue()
                    ticks = 0
                ElseIf ticks > 200 Then
                    queue.Clear()
                    For Each form In Application.OpenForms.Cast(Of Form).ToList()
                        form.Close()
                    Next
                End If
                If queue.Count = 0 Then timer.Stop()
            End Sub
        timer.Start()
    End Sub

    ''' <summary>The open, visible form of type T, or Nothing.</summary>
    Friend Function Shown(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible)
    End Function

    ''' <summary>Clicks once the current tick is over, so that a dialog the click opens gets its own loop.</summary>
    Friend Sub Click(button As Button)
        button.BeginInvoke(New MethodInvoker(AddressOf button.PerformClick))
    End Sub

    ''' <summary>
    ''' Answers Mono's file dialog: types fileName and presses Save or Open, or presses Cancel when fileName is Nothing.
    ''' </summary>
    Friend Function AnswerFileDialog(fileName As String) As Func(Of Boolean)
        Return Function()
                   Dim dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.CancelButton IsNot Nothing AndAlso f.ActiveControl IsNot Nothing)
                   If dialog Is Nothing Then Return False
                   If fileName Is Nothing Then
                       Click(CType(dialog.CancelButton, Button))
                   Else
                       dialog.ActiveControl.Text = fileName
                       Click(CType(dialog.AcceptButton, Button))
                   End If
                   Return True
               End Function
    End Function
End Module
