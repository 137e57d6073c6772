Imports System.IO
Imports Mono.Data.Sqlite

Public Class EvaluationTests
    ''' <summary>
    ''' Each test instance makes its own randomly named temporary folder, so files from one test
    ''' never appear in another test's Directory.GetFiles check.
    ''' </summary>
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private ReadOnly form As New Form8()

    ''' <summary>
    ''' POSIX readlink resolves a /proc/self/fd entry to the path it points at; it returns the
    ''' number of bytes written, or -1 on failure, and adds no terminating zero.
    ''' </summary>
    Private Declare Function readlink Lib "libc" (path As String, target As Byte(), size As Integer) As Integer

    Public Sub New()
        InstallProgramFiles()
        ' Gives generale 104 slots (0 to 103) and clears nomefera, because both are module state
        ' that every other test and form share.
        ReDim generale(103)
        nomefera = ""
        form.Show()
    End Sub

    ''' <summary>Presses a button of Form8 while the timer answers the file dialog that it opens.</summary>
    Private Sub Press(button As Button, fileName As String, ParamArray more() As Func(Of Boolean))
        ' The dialog answer is queued first, then any further steps; the timer must start before
        ' the click, since only its ticks can answer a dialog that the click keeps open.
        Steps(New Func(Of Boolean)() {AnswerFileDialog(fileName)}.Concat(more).ToArray())
        button.PerformClick()
        ' Lets queued work, such as the clicks that Click posts, run before the test asserts.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub NewEvaluationIsACopyOfTheTemplateAndClosesTheForm()
        Dim file = Path.Combine(folder, "nuova.eab")
        ' Saving as nuova.eab must give a byte-for-byte copy of db1.mdb from beside the
        ' executable, set nomefera to that path, leave apertura at 0 and dispose Form8.
        Press(form.Button1, file)
        Assert.Equal(IO.File.ReadAllBytes(Path.Combine(Application.StartupPath, "db1.mdb")), IO.File.ReadAllBytes(file))
        Assert.Equal(file, nomefera)
        Assert.Equal(0, apertura)
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub CancelLeavesNoFileAndTheFormOpen()
        ' Cancel is pressed in both the new and the open dialog; neither may create a file in the
        ' folder, and Form8 must stay visible.
        Press(form.Button1, Nothing)
        Press(form.Button2, Nothing)
        Assert.Empty(Directory.GetFiles(folder))
        Assert.True(form.Visible)
    End Sub

    <Fact>
    Public Sub AnExistingFileIsKeptAsItIs()
        Dim file = Path.Combine(folder, "esistente.eab")
        IO.File.WriteAllText(file, "valutazione")
        ' The dialog asks before an existing file is chosen; OK chooses it.
        Press(form.Button1, file, Function()
                                      ' The step returns False until that box appears, so the
                                      ' queue waits for it and then ends.
                                      Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                      If box IsNot Nothing Then Click(CType(box.AcceptButton, Button))
                                      Return box IsNot Nothing
                                  End Function)
        ' The contents are unchanged, so choosing an existing name does not overwrite it with the
        ' template.
        Assert.Equal("valutazione", IO.File.ReadAllText(file))
        Assert.Equal(file, nomefera)
    End Sub

    ''' <summary>Each sender on each cycle sets the flags that caricad gives it, and nothing else.</summary>
    <Fact>
    Public Sub OpeningAnEvaluationLoadsItsFlags()
        Dim file = Path.Combine(folder, "piena.eab")
        IO.File.Copy(Path.Combine(Application.StartupPath, "db1.mdb"), file)
        Using connection As New SqliteConnection("Data Source=" & file)
            connection.Open()
            ' Each row pairs a sender with a cycle; for example Fp9-12-1 on cycle 1 is expected to
            ' set attiva(9, 12), while the Fp7-3-1 row on cycle 3 must set nothing.
            For Each row In {({"Fp8-1-1", 1}), ({"Fp9-12-1", 1}), ({"Fp8-2-1", 2}), ({"Fp9-27-1", 2}), ({"Fp7-3-1", 3})}
                Using insert As New SqliteCommand("INSERT INTO attiva (sender, cicloc, selezione) VALUES (@sender, @cicloc, 1)", connection)
                    insert.Parameters.AddWithValue("@sender", row(0))
                    insert.Parameters.AddWithValue("@cicloc", row(1))
                    insert.ExecuteNonQuery()
                End Using
            Next
            ' Table 5 is named by digits, so SQLite needs it quoted here; a query written as FROM
            ' 5 reaches it once ExecuteReader quotes the name.
            Using insert As New SqliteCommand("INSERT INTO ""5"" (id) VALUES (1), (2)", connection)
                insert.ExecuteNonQuery()
            End Using
        End Using
        ' The flag arrays are module state, so they are zeroed to make every 1 seen afterwards
        ' come from this file; Length counts all 1010 cells of attiva.
        For Each flags In {ocrasi, sindexsi, halsi, rulasi, nioshattivo, attiva}
            Array.Clear(flags, 0, flags.Length)
        Next

        Press(form.Button2, file)

        ' Joins one cycle's five flags in a fixed order: 11101 for cycle 1 means all but rulasi
        ' are 1.
        Dim cycle = Function(c As Integer) String.Concat(ocrasi(c), sindexsi(c), halsi(c), rulasi(c), nioshattivo(c))
        Assert.Equal({"11101", "11110", "00000"}, {cycle(1), cycle(2), cycle(3)})
        Assert.Equal({1, 1, 1, 1, 0}, {attiva(8, 1), attiva(8, 2), attiva(9, 12), attiva(9, 27), attiva(9, 3)})
        ' The sum over every cell shows that only the four Fp8 and Fp9 rows set anything.
        Assert.Equal(4, attiva.Cast(Of Integer).Sum())
        Assert.Equal(1, apertura)
        Assert.Equal(file, nomefera)
        Assert.True(form.IsDisposed)
        ' Both readers and both connections are closed, so the process holds the file no more.
        Assert.DoesNotContain(file, Directory.GetFiles("/proc/self/fd").Select(Function(fd)
                                                                                  Dim target(4095) As Byte
                                                                                  Return Text.Encoding.UTF8.GetString(target, 0, Math.Max(0, readlink(fd, target, target.Length)))
                                                                              End Function))
    End Sub
End Class
