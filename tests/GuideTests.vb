Imports System.IO

Public Class GuideTests
    ''' <summary>The guide beside the executable runs through its first line, which hands it to xdg-open.</summary>
    <Fact>
    Public Sub GuideButtonHandsTheGuideToXdgOpen()
        InstallProgramFiles()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim record = Path.Combine(folder, "opened")
        ' The script records its first argument in a .new file and then renames it, so the test
        ' never reads a half-written record.
        File.WriteAllText(Path.Combine(folder, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > " & record & ".new && mv " & record & ".new " & record & vbLf)
        Shell("chmod +x " & Path.Combine(folder, "xdg-open"), AppWinStyle.Hide, True)
        ' Putting the folder first on PATH makes this script the xdg-open that gets found.
        Environment.SetEnvironmentVariable("PATH", folder & ":" & Environment.GetEnvironmentVariable("PATH"))
        ReDim generale(103)
        Using form As New Form8()
            form.Show()
            form.Button3.PerformClick()
        End Using
        ' Polls up to 100 times at 100 ms, about ten seconds, for the record to appear.
        For wait = 1 To 100
            If File.Exists(record) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal(Path.Combine(Application.StartupPath, "Guida_ERA_abbigliamento.pdf"), File.ReadAllText(record).Trim())
    End Sub
End Class
